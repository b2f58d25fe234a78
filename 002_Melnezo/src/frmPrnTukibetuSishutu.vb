Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports systembase.report

''' <summary>
''' This form builds the work table wk月別支出 from the chosen account or group, then prints it one PAGE
''' number per sheet.
''' </summary>
Public Class frmPrnTukibetuSishutu
    ''' <summary>
    ''' Holds the PAGE number last printed. It is set to 0 before a preview starts, and PrintPage
    ''' increments it before each page and sets it back to 0 after the last page.
    ''' </summary>
    Dim a As Integer
    ''' <summary>
    ''' Holds the rows for the page being drawn in PrintPage. subDataMk declares a local of the same
    ''' name and never touches this field.
    ''' </summary>
    Dim dt As DataTable
    ''' <summary>
    ''' Scratch SQL text shared by every method in the class; each query rebuilds it from scratch
    ''' before use.
    ''' </summary>
    Dim sqlstr As String
    ''' <summary>
    ''' Each query creates a fresh clsDB, sets pConn and calls read, and the results are then taken
    ''' from pTable.
    ''' </summary>
    Dim wdb As clsDB
    ''' <summary>
    ''' Set to "支出" by Button1_Click and passed to subDataMk, which uses it in the 収支 LIKE filter
    ''' and to pick which count field receives the row count.
    ''' </summary>
    Dim wflg収支区分 As String
    ''' <summary>
    ''' Row count of the finished work table when subDataMk ran for "支出", total rows included.
    ''' Button1_Click tests it for greater than 0.
    ''' </summary>
    Dim wKensuSi As Integer = 0
    ''' <summary>
    ''' Row count kept when subDataMk runs with any value other than "支出". Button1_Click does not
    ''' read it.
    ''' </summary>
    Dim wKensuSh As Integer = 0
    Dim wHidukeS As Date
    Dim wHidukeE As Date
    ''' <summary>
    ''' Comma-separated list of quoted 項 names used in the IN clauses of subDataMk. For example, a
    ''' group with 項 A and B yields 'A','B', and a single account yields 'A'.
    ''' </summary>
    Dim strWhere As String = ""

    ''' <summary>
    ''' Builds the work table first and only then opens the preview, because PrintPage reads the
    ''' table by PAGE number as the preview renders.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, _
                              e As System.EventArgs) Handles Button1.Click
        Try
            wHidukeS = mdl_dateStart
            wHidukeE = mdl_dateEnd
            ' a is the page counter shared with PrintPage. It must start at 0 so the first
            ' PrintPage call reads PAGE 1.
            a = 0
            wflg収支区分 = "支出"
            ' Must complete before the preview opens, since the preview's PrintPage calls query
            ' the PAGE values this call assigns.
            subDataMk(wflg収支区分)

            If wKensuSi > 0 Then
                ' When mdl_PrnDlg is 1 the printer dialog comes first, and any other value goes
                ' straight to the preview.
                If mdl_PrnDlg = 1 Then
                    Dim print_dlg As New PrintDialog
                    ' Linking the dialog to PrintDocument1 makes the printer chosen in the dialog
                    ' apply to the document's printer settings.
                    print_dlg.Document = PrintDocument1
                    If print_dlg.ShowDialog() = DialogResult.OK Then
                        ' Landscape is set after the dialog, so it applies whatever is chosen
                        ' there. Cancelling the dialog shows no preview.
                        PrintDocument1.DefaultPageSettings.Landscape = True
                        ' StartPage 0 opens the preview on the first page, and Zoom 1.2 shows it
                        ' at 120 percent.
                        PrintPreviewDialog1.PrintPreviewControl.StartPage = 0
                        PrintPreviewDialog1.PrintPreviewControl.Zoom = 1.2
                        PrintPreviewDialog1.Document = PrintDocument1
                        PrintPreviewDialog1.WindowState = FormWindowState.Maximized
                        ' The preview renders pages by raising PrintPage repeatedly until a call
                        ' sets HasMorePages to False.
                        PrintPreviewDialog1.ShowDialog()
                    End If
                Else
                    PrintDocument1.DefaultPageSettings.Landscape = True
                    PrintPreviewDialog1.PrintPreviewControl.StartPage = 0
                    PrintPreviewDialog1.PrintPreviewControl.Zoom = 1.2
                    PrintPreviewDialog1.Document = PrintDocument1
                    PrintPreviewDialog1.WindowState = FormWindowState.Maximized
                    PrintPreviewDialog1.ShowDialog()
                End If

            Else
                ' Reached when subDataMk left the work table empty, for example when no 支出 subject
                ' matches the chosen 項 for the year.
                MessageBox.Show("印刷する支出データはありません。", _
                                "印刷データなし")
            End If

        Catch ex As Exception
            ' Any exception from building the table or from the preview ends up here. Rows already
            ' written to the work table stay in place until the next run deletes them.
            MessageBox.Show(ex.Message, _
            "印刷処理でエラー")
        End Try
    End Sub

    ''' <summary>
    ''' データを準備する
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub subDataMk(ByVal pr収支 As String)
        ' Works in five passes over the work table wk月別支出: it collects the 項 list, clears the
        ' table, inserts one detail row per expense subject, adds the monthly budget and spending
        ' sums into those rows, and then writes text columns and (目) and (項) total rows. A final
        ' pass assigns PAGE and GYO. All reads of masters and ledger go through con_Dao, while
        ' every write goes through cmd_Dao bound to con_ACE.
        Using con_Dao As New OleDb.OleDbConnection
            Using cmd_Dao As New OleDb.OleDbCommand
                ' Second connection to the local database that holds wk月別支出. It stays open for the
                ' whole method so each pass can read back what earlier passes wrote.
                Using con_ACE As New OleDb.OleDbConnection

                    ' mdl_conn is read for masters and ledger entries. mdl_connLocal holds the
                    ' work table wk月別支出.
                    con_Dao.ConnectionString = mdl_conn
                    con_Dao.Open()

                    con_ACE.ConnectionString = mdl_connLocal
                    con_ACE.Open()

                    '同一会計の項をカスタマイズする対応として
                    If cmb会計名.Text.IndexOf("同一通帳") > -1 Then
                        '同一通帳の場合
                        sqlstr = "select 項 from 同一通帳管理 where 同一通帳管理='" & fncSqlEsc(cmb会計名.Text) & "'"
                        ' "+" binds tighter than "&", so the two values are added before being
                        ' appended. For example, 5 and 2018 give 2023.
                        sqlstr &= " and 年度=" & mdl_nendo + mdl_西暦開始年
                        ' Reads every 項 registered under the chosen group name for the year. These
                        ' names become the IN list for the subject and ledger queries.
                        wdb = New clsDB(sqlstr)
                        wdb.pConn = con_Dao
                        wdb.read()
                        ' strWhere is a class field, so it is cleared here first to keep a 項 list
                        ' from a previous run from leaking into this one.
                        strWhere = ""
                        For ii As Integer = 0 To wdb.pTable.Rows.Count - 1
                            If strWhere <> "" Then
                                strWhere &= ","
                            End If
                            ' Each 項 is quoted and escaped, and a comma precedes every item after
                            ' the first.
                            strWhere &= "'" & fncSqlEsc(wdb.pTable.Rows(ii).Item(0)) & "'"
                        Next

                    Else
                        'ただの会計の場合
                        strWhere = "'" & fncSqlEsc(cmb会計名.Text.Trim) & "'"
                    End If

                    '****************************************
                    'まず会計科目から予算額等を持ってくる
                    '****************************************
                    'その前に褐色用のワークテーブルから既存レコードを削除する
                    sqlstr = "delete from wk月別支出"
                    ' Clears detail and total rows from the previous run so that SEQ, PAGE and the
                    ' totals start fresh.
                    cmd_Dao.Connection = con_ACE
                    cmd_Dao.CommandText = sqlstr
                    cmd_Dao.ExecuteNonQuery()

                    ' Only 支出 subjects of the selected 項 for the year become detail rows. Ledger
                    ' amounts for codes without a subject row here match no work row and are
                    ' dropped by the later update.
                    sqlstr = "select 会計名コード,項,目,節 from 会計科目マスタ where 収支='支出'"
                    sqlstr &= " and 項 in (" & strWhere.Trim & ")"
                    sqlstr &= " and 年度=" & mdl_nendo + mdl_西暦開始年
                    sqlstr &= " order by 会計名コード"
                    wdb = New clsDB(sqlstr)
                    wdb.pConn = con_Dao
                    wdb.read()
                    ' Rows are inserted in 会計名コード order, so SEQ order follows code order. The
                    ' grouping by 目 and 項 in the totals pass depends on that order.
                    For iic = 0 To wdb.pTable.Rows.Count - 1
                        sqlstr = "insert into wk月別支出(会計名コード,項,目,節,SEQ,LINE) values("
                        sqlstr &= "'" & fncSqlEsc(wdb.pTable.Rows(iic).Item("会計名コード"))
                        sqlstr &= "','" & fncSqlEsc(wdb.pTable.Rows(iic).Item("項"))
                        sqlstr &= "','" & fncSqlEsc(wdb.pTable.Rows(iic).Item("目"))
                        sqlstr &= "','" & fncSqlEsc(wdb.pTable.Rows(iic).Item("節"))
                        ' For example, the first subject gets SEQ 10 and the third gets SEQ 30.
                        sqlstr &= "'," & (iic + 1) * 10 & ",1)"
                        cmd_Dao.Connection = con_ACE
                        cmd_Dao.CommandText = sqlstr
                        cmd_Dao.ExecuteNonQuery()
                    Next

                    '************************************
                    '次に会計からの支出額等を集計する
                    '************************************
                    sqlstr = "select 会計名コード,YEAR(年月日) AS 年,MONTH(年月日) AS 月,SUM(予算額) AS SUM予算,SUM(支出額) AS SUM支出 from 会計管理"
                    ' LIKE '%...%' matches any 収支 value that contains the given text.
                    sqlstr &= " where 収支 LIKE '%" & pr収支 & "%'"
                    sqlstr &= " and 項 in (" & strWhere.Trim & ")"
                    sqlstr &= " and 西暦年度=" & mdl_nendo + mdl_西暦開始年
                    ' Grouping by year and month gives one row per code per calendar month, so
                    ' each update below adds one month's sum to one month column.
                    sqlstr &= " group by 会計名コード,YEAR(年月日),MONTH(年月日)"
                    sqlstr &= " order by 会計名コード,YEAR(年月日),MONTH(年月日)"
                    wdb = New clsDB(sqlstr)
                    wdb.pConn = con_Dao
                    wdb.read()
                    ' Holds the full-width month suffix that picks the target column 支出額１ to
                    ' 支出額１２, or 支出額０.
                    Dim sMonth As String = ""
                    For ic = 0 To wdb.pTable.Rows.Count - 1
                        '月の項目名(支出額１、支出額２ー＞月)をつくる
                        If wdb.pTable.Rows(ic).Item("年") = mdl_nendo + mdl_西暦開始年 + 1 AndAlso _
                            wdb.pTable.Rows(ic).Item("月") = mdl_startMonth Then
                            ' The start month of the following calendar year is treated as a 13th
                            ' month and goes to 支出額０. For example, with fiscal year 2023 and start
                            ' month 4, April 2024 maps to ０ while April 2023 maps to ４.
                            sMonth = "０"
                        Else
                            Dim ii As Integer = wdb.pTable.Rows(ic).Item("月")
                            ' Other months become full-width digits to match the column names. For
                            ' example, month 11 gives "１１" and the target column 支出額１１.
                            sMonth = StrConv(ii.ToString.Trim, VbStrConv.Wide)
                        End If

                        sqlstr = "update wk月別支出 set"
                        ' Every month's budget sum is added into the single 予算額 column. A zero sum
                        ' still adds 0, so the SET list always has both assignments.
                        If CDec(wdb.pTable.Rows(ic).Item("SUM予算")) <> 0 Then
                            sqlstr &= " 予算額=予算額+" & CDec(wdb.pTable.Rows(ic).Item("SUM予算")) & ","
                        Else
                            sqlstr &= " 予算額=予算額+0,"
                        End If
                        If CDec(wdb.pTable.Rows(ic).Item("SUM支出")) <> 0 Then
                            ' For example, month ５ with a spending sum of 3000 produces
                            ' "支出額５=支出額５+3000".
                            sqlstr &= " 支出額" & sMonth & "=支出額" & sMonth & "+" & CDec(wdb.pTable.Rows(ic).Item("SUM支出"))
                        Else
                            sqlstr &= " 支出額" & sMonth & "=支出額" & sMonth & "+0"
                        End If
                        ' This matches on 会計名コード only, so every work row with that code receives
                        ' the amount. Budgets arrive per month and are summed into one 予算額.
                        sqlstr &= " where 会計名コード='" & fncSqlEsc(wdb.pTable.AsEnumerable()(ic).Item("会計名コード")) & "'"
                        ' The command's Connection was set to con_ACE above and never changes, so
                        ' every later ExecuteNonQuery writes to the local work table.
                        cmd_Dao.CommandText = sqlstr
                        ' Runs once per code, year and month group. Several months for one code
                        ' therefore accumulate into the same row.
                        cmd_Dao.ExecuteNonQuery()
                    Next

                    '************************************
                    '次に合計を取る
                    '一行ずつ見て、(目)がかわったらその行直前(前行)で(目)別の支出額合計を集計する
                    '(項)別合計を集計する
                    '************************************
                    sqlstr = "select * from wk月別支出 order by SEQ"
                    ' At this point only detail rows exist. dt is a snapshot, so total rows
                    ' inserted inside the loop below are not visited by it.
                    wdb = New clsDB(sqlstr)
                    wdb.pConn = con_ACE
                    wdb.read()
                    Dim 次のSEQ As Integer = 0
                    ' Accumulators for the current 目 (meigenko) and 項 (kogunko). Slots 0 to 12
                    ' hold month columns 支出額０ to 支出額１２, slot 13 holds the total and slot 14 holds
                    ' the remaining budget.
                    Dim meigenko(15) As Decimal
                    Dim kogunko(15) As Decimal
                    ' This local dt hides the class field dt. The assignment in the paging pass
                    ' also goes to this local, and PrintPage reads its own copy.
                    Dim dt As DataTable = wdb.pTable
                    ' Budget sums for the current 目 and 項. They are reset after the matching total
                    ' row is built.
                    Dim mgnsk As Decimal
                    Dim kogunsk As Decimal
                    For iw As Integer = 0 To dt.Rows.Count - 1

                        'この行と同じ(目)の最終行のSEQを抽出する
                        sqlstr = "select max(SEQ) from wk月別支出 where 目='" & fncSqlEsc(dt.Rows(iw).Item("目")) & "'"
                        sqlstr &= " and 項='" & fncSqlEsc(dt.Rows(iw).Item("項")) & "'"
                        wdb = New clsDB(sqlstr)
                        wdb.pConn = con_ACE
                        wdb.read()
                        ' The largest SEQ among rows with this 目 and 項 marks the last detail row
                        ' of the 目. When the current row's SEQ equals it, the (目) total is emitted
                        ' after this row.
                        Dim 同一目の最終行のSEQ As Integer = wdb.pTable.Rows(0).Item(0)
                        Dim 同一項の最終行のSEQ As Integer
                        sqlstr = "select max(SEQ) from wk月別支出"
                        sqlstr &= " where 項='" & fncSqlEsc(dt.Rows(iw).Item("項")) & "'"
                        wdb = New clsDB(sqlstr)
                        wdb.pConn = con_ACE
                        wdb.read()
                        同一項の最終行のSEQ = wdb.pTable.Rows(0).Item(0)

                        'のちに項別計(その項の最終行)で支出額合計等をカラムに入れる
                        mgnsk += CDec(dt.Rows(iw).Item("予算額"))
                        ' Both budget sums are fed from every detail row, so the (項) budget equals
                        ' the sum of its (目) budgets.
                        kogunsk += CDec(dt.Rows(iw).Item("予算額"))
                        ' Slot 0 accumulates the 13th-month column 支出額０, and slots 1 to 12
                        ' accumulate the calendar-month columns.
                        meigenko(0) += CDec(dt.Rows(iw).Item("支出額０"))
                        kogunko(0) += CDec(dt.Rows(iw).Item("支出額０"))
                        meigenko(1) += CDec(dt.Rows(iw).Item("支出額１"))
                        kogunko(1) += CDec(dt.Rows(iw).Item("支出額１"))
                        meigenko(2) += CDec(dt.Rows(iw).Item("支出額２"))
                        kogunko(2) += CDec(dt.Rows(iw).Item("支出額２"))
                        meigenko(3) += CDec(dt.Rows(iw).Item("支出額３"))
                        kogunko(3) += CDec(dt.Rows(iw).Item("支出額３"))
                        meigenko(4) += CDec(dt.Rows(iw).Item("支出額４"))
                        kogunko(4) += CDec(dt.Rows(iw).Item("支出額４"))
                        meigenko(5) += CDec(dt.Rows(iw).Item("支出額５"))
                        kogunko(5) += CDec(dt.Rows(iw).Item("支出額５"))
                        meigenko(6) += CDec(dt.Rows(iw).Item("支出額６"))
                        kogunko(6) += CDec(dt.Rows(iw).Item("支出額６"))
                        meigenko(7) += CDec(dt.Rows(iw).Item("支出額７"))
                        kogunko(7) += CDec(dt.Rows(iw).Item("支出額７"))
                        meigenko(8) += CDec(dt.Rows(iw).Item("支出額８"))
                        kogunko(8) += CDec(dt.Rows(iw).Item("支出額８"))
                        meigenko(9) += CDec(dt.Rows(iw).Item("支出額９"))
                        kogunko(9) += CDec(dt.Rows(iw).Item("支出額９"))
                        meigenko(10) += CDec(dt.Rows(iw).Item("支出額１０"))
                        kogunko(10) += CDec(dt.Rows(iw).Item("支出額１０"))
                        meigenko(11) += CDec(dt.Rows(iw).Item("支出額１１"))
                        kogunko(11) += CDec(dt.Rows(iw).Item("支出額１１"))
                        meigenko(12) += CDec(dt.Rows(iw).Item("支出額１２"))
                        kogunko(12) += CDec(dt.Rows(iw).Item("支出額１２"))
                        ' Row total over all 13 month columns. It drives both the row's 支出額合計S and
                        ' its remaining budget.
                        Dim 行小計 As Decimal = 0
                        行小計 = CDec(dt.Rows(iw).Item("支出額０")) + CDec(dt.Rows(iw).Item("支出額１")) + _
                                                       CDec(dt.Rows(iw).Item("支出額２"))
                        行小計 += CDec(dt.Rows(iw).Item("支出額３")) + CDec(dt.Rows(iw).Item("支出額４")) + _
                                                       CDec(dt.Rows(iw).Item("支出額５"))
                        行小計 += CDec(dt.Rows(iw).Item("支出額６")) + CDec(dt.Rows(iw).Item("支出額７")) + _
                                                       CDec(dt.Rows(iw).Item("支出額８"))
                        行小計 += CDec(dt.Rows(iw).Item("支出額９")) + CDec(dt.Rows(iw).Item("支出額１０"))
                        行小計 += CDec(dt.Rows(iw).Item("支出額１１")) + CDec(dt.Rows(iw).Item("支出額１２"))

                        ' Each amount is formatted, prefixed with spaces and passed to RightB with
                        ' a width of 11 for budget, total and remaining, and 10 for months,
                        ' producing the text that PrintPage draws.
                        sqlstr = "update wk月別支出 set 予算額S='" & _
                            RightB(Space(11) & CDec(dt.Rows(iw).Item("予算額")).ToString("#,##0").Trim, 11)
                        ' "#,###" prints zero as an empty string, so months with no spending stay
                        ' blank. Budget, total and remaining use "#,##0", so they print 0. For
                        ' example, 1234567 becomes "1,234,567".
                        sqlstr &= "',支出額１S='" & _
                            RightB(Space(10) & CDec(dt.Rows(iw).Item("支出額１")).ToString("#,###").Trim, 10)
                        sqlstr &= "',支出額２S='" & _
                           RightB(Space(10) & CDec(dt.Rows(iw).Item("支出額２")).ToString("#,###").Trim, 10)
                        sqlstr &= "',支出額３S='" & _
                            RightB(Space(10) & CDec(dt.Rows(iw).Item("支出額３")).ToString("#,###").Trim, 10)
                        sqlstr &= "',支出額４S='" & _
                           RightB(Space(10) & CDec(dt.Rows(iw).Item("支出額４")).ToString("#,###").Trim, 10)
                        sqlstr &= "',支出額５S='" & _
                           RightB(Space(10) & CDec(dt.Rows(iw).Item("支出額５")).ToString("#,###").Trim, 10)
                        sqlstr &= "',支出額６S='" & _
                           RightB(Space(10) & CDec(dt.Rows(iw).Item("支出額６")).ToString("#,###").Trim, 10)
                        sqlstr &= "',支出額７S='" & _
                            RightB(Space(10) & CDec(dt.Rows(iw).Item("支出額７")).ToString("#,###").Trim, 10)
                        sqlstr &= "',支出額８S='" & _
                           RightB(Space(10) & CDec(dt.Rows(iw).Item("支出額８")).ToString("#,###").Trim, 10)
                        sqlstr &= "',支出額９S='" & _
                           RightB(Space(10) & CDec(dt.Rows(iw).Item("支出額９")).ToString("#,###").Trim, 10)
                        sqlstr &= "',支出額１０S='" & _
                          RightB(Space(10) & CDec(dt.Rows(iw).Item("支出額１０")).ToString("#,###").Trim, 10)
                        sqlstr &= "',支出額１１S='" & _
                           RightB(Space(10) & CDec(dt.Rows(iw).Item("支出額１１")).ToString("#,###").Trim, 10)
                        sqlstr &= "',支出額１２S='" & _
                          RightB(Space(10) & CDec(dt.Rows(iw).Item("支出額１２")).ToString("#,###").Trim, 10)
                        sqlstr &= "',支出額０S='" & _
                           RightB(Space(10) & CDec(dt.Rows(iw).Item("支出額０")).ToString("#,###").Trim, 10)
                        sqlstr &= "',支出額合計S='" & _
                                   RightB(Space(11) & 行小計.ToString("#,##0").Trim, 11)
                        ' Remaining budget is budget minus the row total. For example, a budget of
                        ' 10000 with 7500 spent gives "2,500", and overspending gives a negative
                        ' figure.
                        sqlstr &= "',予算残額S='" & _
                                  RightB(Space(11) & (CDec(dt.Rows(iw).Item("予算額")) - 行小計).ToString("#,##0").Trim, 11)
                        ' SEQ identifies each detail row uniquely, since every subject received a
                        ' distinct multiple of 10.
                        sqlstr &= "' where SEQ=" & dt.Rows(iw).Item("SEQ")
                        cmd_Dao.CommandText = sqlstr
                        cmd_Dao.ExecuteNonQuery()

                        '現在行のSEQが準備した値と同じであれば(目)計の行を作る
                        If 同一目の最終行のSEQ = dt.Rows(iw).Item("SEQ") Then
                            ' Index 13 collects the 13-month sum of the 目 and index 14 holds its
                            ' remaining budget. Indexes 0 to 12 are the month columns.
                            For jj As Integer = 0 To 12
                                ' Sums the 13 month accumulators into slot 13. This is the (目)
                                ' spending total, which also feeds the (項) total.
                                meigenko(13) += meigenko(jj)
                            Next
                            ' The (項) grand total is the sum of its (目) totals, not a sum of its
                            ' own month cells.
                            kogunko(13) += meigenko(13)
                            ' For example, a 目 budget of 50000 with 42000 spent leaves 8000.
                            meigenko(14) = mgnsk - meigenko(13) '予算残額

                            ' This insert has no column list, so the values must follow the
                            ' physical column order of wk月別支出. That order is: 年度, date, code, 項,
                            ' 目, 節 label, budget, months 1 to 12, month 0, total, remaining, SEQ,
                            ' PAGE, GYO, LINE, the same amounts as text, then a label.
                            sqlstr = "insert into wk月別支出 values(" & dt.Rows(iw).Item("年度")
                            ' Today's date is written as a #yyyy/MM/dd# literal into the date
                            ' column of the total row.
                            sqlstr &= ",#" & Date.Today.ToString("yyyy/MM/dd") & "#"
                            ' The code column of the total row is an empty string, so PrintPage
                            ' prints nothing under ｺｰﾄﾞ for it.
                            sqlstr &= ",'"
                            sqlstr &= "','" & fncSqlEsc(dt.Rows(iw).Item("項"))
                            sqlstr &= "','" & fncSqlEsc(dt.Rows(iw).Item("目"))
                            ' The 節 column carries the row label, and its leading full-width
                            ' spaces indent the label on the sheet.
                            sqlstr &= "','　　　　　(目)計"
                            sqlstr &= "'," & mgnsk
                            sqlstr &= "," & meigenko(1)
                            sqlstr &= "," & meigenko(2)
                            sqlstr &= "," & meigenko(3)
                            sqlstr &= "," & meigenko(4)
                            sqlstr &= "," & meigenko(5)
                            sqlstr &= "," & meigenko(6)
                            sqlstr &= "," & meigenko(7)
                            sqlstr &= "," & meigenko(8)
                            sqlstr &= "," & meigenko(9)
                            sqlstr &= "," & meigenko(10)
                            sqlstr &= "," & meigenko(11)
                            sqlstr &= "," & meigenko(12)
                            sqlstr &= "," & meigenko(0)
                            sqlstr &= "," & meigenko(13)     '精密度の低い金額を避ける
                            sqlstr &= "," & meigenko(14)     '精密度の低い金額を避ける
                            ' "+" binds before "&", so 7 is added to the numeric SEQ before it is
                            ' appended. For example, a last row at SEQ 20 gives the (目) total SEQ
                            ' 27, which sorts before the next detail row at 30.
                            sqlstr &= "," & CLng(dt.Rows(iw).Item("SEQ")) + 7
                            sqlstr &= ",0,0,3"
                            sqlstr &= ",'" & RightB(Space(11) & mgnsk.ToString("#,##0").Trim, 11)
                            sqlstr &= "','" & RightB(Space(10) & meigenko(1).ToString("#,###").Trim, 10)
                            sqlstr &= "','" & RightB(Space(10) & meigenko(2).ToString("#,###").Trim, 10)
                            sqlstr &= "','" & RightB(Space(10) & meigenko(3).ToString("#,###").Trim, 10)
                            sqlstr &= "','" & RightB(Space(10) & meigenko(4).ToString("#,###").Trim, 10)
                            sqlstr &= "','" & RightB(Space(10) & meigenko(5).ToString("#,###").Trim, 10)
                            sqlstr &= "','" & RightB(Space(10) & meigenko(6).ToString("#,###").Trim, 10)
                            sqlstr &= "','" & RightB(Space(10) & meigenko(7).ToString("#,###").Trim, 10)
                            sqlstr &= "','" & RightB(Space(10) & meigenko(8).ToString("#,###").Trim, 10)
                            sqlstr &= "','" & RightB(Space(10) & meigenko(9).ToString("#,###").Trim, 10)
                            sqlstr &= "','" & RightB(Space(10) & meigenko(10).ToString("#,###").Trim, 10)
                            sqlstr &= "','" & RightB(Space(10) & meigenko(11).ToString("#,###").Trim, 10)
                            sqlstr &= "','" & RightB(Space(10) & meigenko(12).ToString("#,###").Trim, 10)
                            sqlstr &= "','" & RightB(Space(10) & meigenko(0).ToString("#,###").Trim, 10)
                            sqlstr &= "','" & RightB(Space(11) & meigenko(13).ToString("#,##0").Trim, 11)
                            sqlstr &= "','" & RightB(Space(11) & meigenko(14).ToString("#,##0").Trim, 11)
                            ' The final text column receives the short label.
                            sqlstr &= "','(目)　計"
                            sqlstr &= "')"

                            cmd_Dao.CommandText = sqlstr
                            ' The statement is always built, but it is executed only when the box
                            ' is ticked. The accumulators are still reset and kogunko(13) has
                            ' already been fed, so (項) totals come out the same either way.
                            If chk目計印字.Checked = True Then
                                cmd_Dao.ExecuteNonQuery()
                            End If

                            ' Clears the 目 budget so that the next 目 starts from zero, while the 項
                            ' budget keeps accumulating.
                            mgnsk = 0
                            ' Length is 16, so every slot, including the total and remaining
                            ' slots, is cleared for the next 目.
                            For jj As Integer = 0 To meigenko.Length - 1
                                meigenko(jj) = 0
                            Next
                        End If

                        '現在行のSEQが準備した値と同じであれば(項)計の行を作る
                        If 同一項の最終行のSEQ = dt.Rows(iw).Item("SEQ") Then
                            ' Uses the (項) budget and the sum of its (目) totals in slot 13. For
                            ' example, 120000 budgeted against 95000 spent leaves 25000.
                            kogunko(14) = kogunsk - kogunko(13)  '予算残額

                            sqlstr = "insert into wk月別支出 values(" & dt.Rows(iw).Item("年度")
                            sqlstr &= ",#" & Date.Today.ToString("yyyy/MM/dd") & "#"
                            sqlstr &= ",'"
                            sqlstr &= "','" & fncSqlEsc(dt.Rows(iw).Item("項"))
                            sqlstr &= "','" & fncSqlEsc(dt.Rows(iw).Item("目"))
                            ' Label for the (項) total, again placed in the 節 column with a
                            ' full-width indent.
                            sqlstr &= "','　　　　　　合計"
                            sqlstr &= "'," & kogunsk
                            sqlstr &= "," & kogunko(1)
                            sqlstr &= "," & kogunko(2)
                            sqlstr &= "," & kogunko(3)
                            sqlstr &= "," & kogunko(4)
                            sqlstr &= "," & kogunko(5)
                            sqlstr &= "," & kogunko(6)
                            sqlstr &= "," & kogunko(7)
                            sqlstr &= "," & kogunko(8)
                            sqlstr &= "," & kogunko(9)
                            sqlstr &= "," & kogunko(10)
                            sqlstr &= "," & kogunko(11)
                            sqlstr &= "," & kogunko(12)
                            sqlstr &= "," & kogunko(0)
                            sqlstr &= "," & kogunko(13)     '精密度の低い金額を避ける
                            sqlstr &= "," & kogunko(14)     '精密度の低い金額を避ける
                            ' SEQ+9 puts the (項) total after the (目) total at +7 of the same last
                            ' row, making it the last row of its 項. For example, a last row at SEQ
                            ' 30 gives 37 and 39.
                            sqlstr &= "," & CLng(dt.Rows(iw).Item("SEQ")) + 9
                            sqlstr &= ",0,0,2"
                            sqlstr &= ",'" & RightB(Space(11) & kogunsk.ToString("#,##0").Trim, 11)
                            sqlstr &= "','" & RightB(Space(10) & kogunko(1).ToString("#,###").Trim, 10)
                            sqlstr &= "','" & RightB(Space(10) & kogunko(2).ToString("#,###").Trim, 10)
                            sqlstr &= "','" & RightB(Space(10) & kogunko(3).ToString("#,###").Trim, 10)
                            sqlstr &= "','" & RightB(Space(10) & kogunko(4).ToString("#,###").Trim, 10)
                            sqlstr &= "','" & RightB(Space(10) & kogunko(5).ToString("#,###").Trim, 10)
                            sqlstr &= "','" & RightB(Space(10) & kogunko(6).ToString("#,###").Trim, 10)
                            sqlstr &= "','" & RightB(Space(10) & kogunko(7).ToString("#,###").Trim, 10)
                            sqlstr &= "','" & RightB(Space(10) & kogunko(8).ToString("#,###").Trim, 10)
                            sqlstr &= "','" & RightB(Space(10) & kogunko(9).ToString("#,###").Trim, 10)
                            sqlstr &= "','" & RightB(Space(10) & kogunko(10).ToString("#,###").Trim, 10)
                            sqlstr &= "','" & RightB(Space(10) & kogunko(11).ToString("#,###").Trim, 10)
                            sqlstr &= "','" & RightB(Space(10) & kogunko(12).ToString("#,###").Trim, 10)
                            sqlstr &= "','" & RightB(Space(10) & kogunko(0).ToString("#,###").Trim, 10)
                            sqlstr &= "','" & RightB(Space(11) & kogunko(13).ToString("#,##0").Trim, 11)
                            sqlstr &= "','" & RightB(Space(11) & kogunko(14).ToString("#,##0").Trim, 11)
                            sqlstr &= "',' 　 　計"
                            sqlstr &= "')"

                            cmd_Dao.CommandText = sqlstr
                            ' Unlike the (目) total, this insert always runs, so every 項 ends with
                            ' a total row.
                            cmd_Dao.ExecuteNonQuery()

                            ' Resets the 項 budget and all 16 项 slots before the next 項 starts.
                            kogunsk = 0
                            For jj As Integer = 0 To kogunko.Length - 1
                                kogunko(jj) = 0
                            Next

                        End If

                    Next

                    '****************************************
                    'PAGEとGYOを決める（１行目がPAGE1のGYO1,２行目がPAGE1のGYO２）
                    '****************************************
                    Dim lineMAX As Integer = 40  '1ページの最大行数
                    Dim gyo As Integer = 0   '行の順序番号
                    Dim page As Integer = 0   '改ページの順序番号

                    ' Re-reads the table with total rows included, in SEQ order, so that page
                    ' order matches print order.
                    sqlstr = "select SEQ,PAGE,GYO,LINE,項,年月日 from wk月別支出 order by SEQ"
                    wdb = New clsDB(sqlstr)
                    wdb.pConn = con_ACE
                    wdb.read()
                    dt = wdb.pTable
                    If pr収支 = "支出" Then
                        ' The count includes total rows, and Button1_Click uses it only to decide
                        ' whether anything is printed.
                        wKensuSi = dt.Rows.Count
                    Else
                        wKensuSh = dt.Rows.Count
                    End If
                    ' PAGE numbers are handed out contiguously from 1. PrintPage relies on that
                    ' when it looks for PAGE=a+1 to decide whether another page follows.
                    page = 1    '0のとき印刷しない手段としての0
                    ' Numbers rows in SEQ order. GYO runs from 1 to 40 within a page, and PAGE
                    ' increases whenever a page closes.
                    For iz As Integer = 0 To dt.Rows.Count - 1
                        '同一項の中でSEQが最大の行番号
                        sqlstr = "select max(SEQ) from wk月別支出"
                        sqlstr &= " where 項='" & fncSqlEsc(dt.Rows(iz).Item("項")) & "'"
                        wdb = New clsDB(sqlstr)
                        wdb.pConn = con_ACE
                        wdb.read()
                        ' Totals are now in the table, so this max is the (項) total row's SEQ when
                        ' that row exists.
                        Dim 同一項の最終行のSEQを作る As Integer = wdb.pTable.Rows(0).Item(0)
                        gyo = gyo + 1  '改行ごとにプラス１
                        sqlstr = "update wk月別支出 set PAGE=" & page & ",GYO=" & gyo
                        ' SEQ values stay distinct across detail and total rows, since details are
                        ' multiples of 10 and totals end in 7 or 9, so this update touches one
                        ' row.
                        sqlstr &= " where SEQ=" & dt.Rows(iz).Item("SEQ")
                        cmd_Dao.CommandText = sqlstr
                        cmd_Dao.ExecuteNonQuery()
                        ' A page breaks after 40 rows and also after the last row of each 項, which
                        ' is the (項) total row since it holds the largest SEQ. Each 項 therefore
                        ' starts on a new page. For example, 45 rows in one 項 fill page 1 with 40
                        ' rows and page 2 with 5, and the next 項 begins on page 3.
                        If gyo = lineMAX OrElse dt.Rows(iz).Item("SEQ") = 同一項の最終行のSEQを作る Then
                            '1ページの最大数（40行）になったか、ひとつの項を作った場合
                            gyo = 0       '1ページ最終行でリセット
                            page = page + 1  '改ページ
                        End If
                    Next

                    '支出データもしくは収入データいづれかの時点で打ち止め
                    Exit Sub

                End Using
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Each call queries the rows whose PAGE equals the incremented counter a and checks whether
    ''' PAGE a+1 exists. It then sets up a millimetre coordinate system and draws the title, header
    ''' band, 13 month headings, one 4 mm line per row and the column rules.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, _
                                         ByVal e As System.Drawing.Printing.PrintPageEventArgs) _
                            Handles PrintDocument1.PrintPage
        Dim page As Long
        Dim g As Graphics = e.Graphics
        ' Widths are in millimetres because the transform below scales world units to millimetres,
        ' so 0.2F is a 0.2 mm line.
        Dim penBlack As New Pen(Color.Black, 0.2F)
        Dim penBLACK2 As New Pen(Color.Black, 0.4F)
        Dim penWHITE As New Pen(Color.White, 0.2F)
        ' Sizes convert points to millimetres. For example, 5 × 25.4 / 72 is about 1.76 mm and 6
        ' points is about 2.12 mm.
        Dim fontBASE2 As New Font("ＭＳ 明朝", 5 * 25.4F / 72, FontStyle.Bold, GraphicsUnit.World)
        Dim fontBASE As New Font("ＭＳ 明朝", 6 * 25.4F / 72, FontStyle.Bold, GraphicsUnit.World)
        Dim brBlack As Brush = Brushes.Black

        ' Each PrintPage call prints the next PAGE number in turn.
        a += 1

        Using con_Dao As New OleDb.OleDbConnection
            Using con_ACE As New OleDb.OleDbConnection
                'ワークファイルを(項)別にまとめてPAGEとGYO番号を振る
                '印字する際はPAGE1から印字していく

                '印字する順に(項)別にスキャンしていく
                'テーブルの中のページ数でスキャンする

                con_Dao.ConnectionString = mdl_conn
                con_ACE.ConnectionString = mdl_connLocal

                ' Rows come back in GYO order, so the loop index iz matches GYO−1 and fixes each
                ' row's vertical position.
                sqlstr = "select * from wk月別支出 where PAGE=" & a & " order by PAGE,GYO"
                wdb = New clsDB(sqlstr)
                wdb.pConn = con_ACE
                wdb.read()
                dt = wdb.pTable
                ' Copied before a may be reset to 0 below, so the header still shows this page's
                ' number.
                page = a

                ' Lookahead query used only for its row count, which decides HasMorePages.
                sqlstr = "select * from wk月別支出 where PAGE=" & a + 1 & " order by PAGE,GYO"
                wdb = New clsDB(sqlstr)
                wdb.pConn = con_ACE
                wdb.read()
                ' When no PAGE a+1 exists this is the last page, and a goes back to 0. Printing
                ' again from the preview then restarts at page 1.
                If wdb.pTable.Rows.Count = 0 Then
                    e.HasMorePages = False
                    a = 0
                Else
                    e.HasMorePages = True
                End If
            End Using
        End Using

        '印刷処理
        ' Millimetres as world units: under PageUnit Millimeter Mono's GDI+ places text in pixels (in the
        ' preview) or points (in print). The fonts are sized in world units (points * 25.4 / 72) for the same reason.
        Dim dpi As Single = If(PrintDocument1.PrintController.IsPreview, g.DpiX, 72)
        g.PageUnit = If(PrintDocument1.PrintController.IsPreview, GraphicsUnit.Pixel, GraphicsUnit.Point)
        ' Mono's preview ignores Landscape and hands a portrait sheet: the page is then drawn turned on it.
        If PrintDocument1.PrintController.IsPreview AndAlso e.PageBounds.Width < e.PageBounds.Height Then g.TranslateTransform(e.PageBounds.Width * dpi / 100, 0) : g.RotateTransform(90)
        ' After this scale one world unit is one millimetre. At 72 dpi 1 mm is about 2.83 points,
        ' so every coordinate below is in millimetres.
        g.ScaleTransform(dpi / 25.4F, dpi / 25.4F)
        ' 16 points is about 5.64 mm for the title, and 8 points is about 2.82 mm for the
        ' headings.
        Dim fontTitl As New System.Drawing.Font("ＭＳ 明朝", 16 * 25.4F / 72, FontStyle.Bold, GraphicsUnit.World)
        Dim fontMida As New System.Drawing.Font("ＭＳ 明朝", 8 * 25.4F / 72, FontStyle.Bold, GraphicsUnit.World)

        '変数の設定（今後すべてここに集中する）
        Dim sx As Integer  '品名(横)の開始位置
        Dim sya As Integer    '見出し(縦)の開始位置
        Dim sy_page As Integer    '１ページの最大行数
        Dim syn_page As Integer    '１行の高さ

        'START================================
        sya = 30     '見出し(縦)の開始位置
        ' The left edge moves with mdl_Yohaku, and the right edge at 280 + mdl_Yohaku moves by the
        ' same amount, so the table stays 270 mm wide.
        sx = 10 + mdl_Yohaku            '品名(横)の開始位置
        ' With 4 mm rows, a full page of 40 rows below the header ends at 30 + 4 × 41 = 194 mm.
        syn_page = 4    '１行の高さ
        sy_page = 40    '１ページの最大行数

        ' Parsing the name "Percent75" gives HatchStyle.Percent75.
        Dim dp As HatchStyle = CType([Enum].Parse(GetType(HatchStyle), _
                                                   "Percent75"), HatchStyle)
        Dim hb As New HatchBrush(dp, Color.LightGray, Color.White)
        Dim lr As New Rectangle(0, 0, 10, 10)

        '月別支出一覧表
        g.DrawString("月　別　支　出　一　覧　表", fontTitl, brBlack, sx + 94, sya - 12)

        'ページ数と作成日
        g.DrawString("作成日　" & mdl_gengo & " " & Date.Today.Year - mdl_西暦開始年 & "年" & Date.Today.ToString("MM月dd日"), _
                   fontMida, brBlack, sx + 210, sya - 3)
        ' Shows the page number saved from a, padded and passed to RightB with a width of 4.
        g.DrawString("Page : " & RightB(Space(4) & page.ToString, 4), _
                     fontMida, Brushes.Black, sx + 253, sya - 3)

        '囲み罫線
        lr = New Rectangle(sx, sya, 280 + mdl_Yohaku - sx, syn_page)
        ' The shaded band is one row high and spans from sx to the right edge.
        g.FillRectangle(hb, lr)

        'タイトル
        g.DrawString("会計名(項)", fontMida, brBlack, sx + 2, sya + 1)
        ' Heading offsets sit just inside the vertical rules drawn at sx+19, sx+38, sx+44 and
        ' sx+64.
        g.DrawString("科目名(目)", fontMida, brBlack, sx + 21, sya + 1)
        g.DrawString("ｺｰﾄﾞ", fontMida, brBlack, sx + 38, sya + 1)
        'タイトル2（節は項と同じン文字数）
        g.DrawString("費目名(節)", fontMida, brBlack, sx + 47, sya + 1)
        g.DrawString("　　予算額", fontMida, brBlack, sx + 61, sya + 1)

        '月のカウントダウン（Data_tableの回数に依存しない考え方）
        '開始を起点に13か月分ループする
        Dim mititbl(12) As Integer
        ' Month headings are built from the configured start month, not from the data, so every
        ' page shows the same 13 columns even when some months have no rows.
        Dim msjp As Integer = mdl_startMonth
        Dim tukinm(12) As String
        ' This builds 13 month headings starting at the start month and wrapping after 12. With
        ' start month 4 they read 4, 5, ..., 12, 1, 2, 3, 4. The repeated last month maps to the
        ' 支出額０ column.
        For i As Integer = 0 To 12
            mititbl(i) = msjp
            msjp += 1
            ' For example, with start month 4, i = 8 reaches 12 and the next value wraps to 1.
            If msjp = 13 Then
                msjp = 1
            End If
            '月を印字する配列
            tukinm(i) = StrConv(mititbl(i).ToString.Trim, VbStrConv.Wide)
            ' Single-digit months get one more full-width space so that the headings line up with
            ' two-digit months.
            If mititbl(i) >= 10 Then
                tukinm(i) = "　" & tukinm(i) & "月"
            Else
                tukinm(i) = "　　" & tukinm(i) & "月"
            End If
        Next

        'タイトル（支出月）
        g.DrawString(tukinm(0), fontMida, brBlack, sx + 77, sya + 1)
        ' Hand-set offsets close to the 12 mm pitch of the month rules that start at sx+80.
        g.DrawString(tukinm(1), fontMida, brBlack, sx + 89, sya + 1)
        g.DrawString(tukinm(2), fontMida, brBlack, sx + 101, sya + 1)
        g.DrawString(tukinm(3), fontMida, brBlack, sx + 113, sya + 1)
        g.DrawString(tukinm(4), fontMida, brBlack, sx + 125, sya + 1)
        g.DrawString(tukinm(5), fontMida, brBlack, sx + 137, sya + 1)
        g.DrawString(tukinm(6), fontMida, brBlack, sx + 150, sya + 1)
        g.DrawString(tukinm(7), fontMida, brBlack, sx + 162, sya + 1)
        g.DrawString(tukinm(8), fontMida, brBlack, sx + 174, sya + 1)
        g.DrawString(tukinm(9), fontMida, brBlack, sx + 185, sya + 1)
        g.DrawString(tukinm(10), fontMida, brBlack, sx + 197, sya + 1)
        g.DrawString(tukinm(11), fontMida, brBlack, sx + 209, sya + 1)
        g.DrawString(tukinm(12), fontMida, brBlack, sx + 221, sya + 1)

        ' Headings for the total and remaining columns, which lie between the rules at sx+236,
        ' sx+252 and the right edge.
        g.DrawString("支出額合計", fontMida, brBlack, sx + 237, sya + 1)
        g.DrawString("　予算残額", fontMida, brBlack, sx + 252, sya + 1)

        '上線印字
        g.DrawLine(penBlack, sx, sya, 280 + mdl_Yohaku, sya)
        ' Rules the top and bottom of the header band. Each data row adds its own bottom rule in
        ' the loop.
        g.DrawLine(penBlack, sx, sya + syn_page, 280 + mdl_Yohaku, sya + syn_page)

        ' Declared outside the loop, so after Next it equals the row count. The vertical rules use
        ' it to end at sya + 4 × (count + 1), for example sya+164 for 40 rows.
        Dim iz As Integer = 0
        ' mk holds the previous row's 目. It starts empty, so the first row of a page always prints
        ' its 目.
        Dim mk As String = ""
        Dim kk As String = ""
        Dim kok As String = ""
        Dim dk As String = ""
        For iz = 0 To dt.Rows.Count - 1 '印刷行数分繰り返す
            ' Row iz is drawn at sya + 4 × (iz + 1), so row 0 sits directly under the header band.
            If dt.Rows(iz).Item("LINE") = 2 Then
                'LINEの値が２だったら、囲む
                lr = New Rectangle(sx, sya + syn_page * (iz + 1), 280 + mdl_Yohaku - sx, syn_page)
                g.FillRectangle(hb, lr)
            ElseIf dt.Rows(iz).Item("LINE") = 3 Then
                'LINEの値が3だったら、囲む
                lr = New Rectangle(sx + 18, sya + syn_page * (iz + 1), 280 + mdl_Yohaku - sx - 18, syn_page)
                g.FillRectangle(hb, lr)
            End If

            If Not (IsDBNull(dt.Rows(iz).Item("項"))) _
                And dt.Rows(iz).Item("目") <> mk Then
                ' Names are cut to 10 characters. Anything longer than 8 characters uses the
                ' 5-point font to fit the column.
                If dt.Rows(iz).Item("項").ToString.Length > 10 Then
                    kk = dt.Rows(iz).Item("項").ToString.Substring(0, 10)
                Else
                    kk = dt.Rows(iz).Item("項")
                End If
                ' The 項 name is printed only on the first row of a page, and only when the 目
                ' differs from the previous row.
                If dt.Rows(iz).Item("GYO") = 1 Then
                    ' Names up to 8 characters use the 6-point font, and 9 or 10 characters use
                    ' the 5-point font.
                    If dt.Rows(iz).Item("項").ToString.Length > 8 Then
                        g.DrawString(fncNullSP(kk), fontBASE2, brBlack, _
                                     sx + 0, sya + syn_page * (iz + 1) + 1)
                    Else
                        g.DrawString(fncNullSP(kk), fontBASE, brBlack, _
                                     sx + 0, sya + syn_page * (iz + 1) + 1)
                    End If
                End If
            End If
            ' A 目 name is printed only when it differs from the previous row. Consecutive rows of
            ' one 目, including its (目) total row, show it once.
            If Not IsDBNull(dt.Rows(iz).Item("目")) _
                And dt.Rows(iz).Item("目") <> mk Then
                If dt.Rows(iz).Item("目").ToString.Length > 10 Then
                    kok = dt.Rows(iz).Item("目").ToString.Substring(0, 10)
                Else
                    kok = dt.Rows(iz).Item("目")
                End If
                If dt.Rows(iz).Item("目").ToString.Length > 8 Then
                    g.DrawString(fncNullSP(kok), fontBASE2, brBlack, _
                                 sx + 19, sya + syn_page * (iz + 1) + 1)
                Else
                    g.DrawString(fncNullSP(kok), fontBASE, brBlack, _
                                 sx + 19, sya + syn_page * (iz + 1) + 1)
                End If
            End If
            ' Updated after both name checks, so the comparison always uses the row above on this
            ' page.
            mk = dt.Rows(iz).Item("目")
            If Not IsDBNull(dt.Rows(iz).Item("会計名コード")) Then
                ' The code is printed on every row where the column is not null.
                g.DrawString(fncNullSP(dt.Rows(iz).Item("会計名コード")), fontBASE, brBlack, _
                         sx + 38, sya + syn_page * (iz + 1) + 1)
            End If

            If Not IsDBNull(dt.Rows(iz).Item("節")) Then
                If dt.Rows(iz).Item("節").ToString.Length > 10 Then
                    dk = dt.Rows(iz).Item("節").ToString.Substring(0, 10)
                Else
                    dk = dt.Rows(iz).Item("節")
                End If
                If dt.Rows(iz).Item("節").ToString.Length > 8 Then
                    g.DrawString(fncNullSP(dk), fontBASE2, brBlack, _
                                 sx + 44, sya + syn_page * (iz + 1) + 1)
                Else
                    g.DrawString(fncNullSP(dk), fontBASE, brBlack, _
                                 sx + 44, sya + syn_page * (iz + 1) + 1)
                End If
            End If
            If Not IsDBNull(dt.Rows(iz).Item("予算額Ｓ")) Then
                g.DrawString(fncNullSP(dt.Rows(iz).Item("予算額Ｓ")), fontBASE, brBlack, _
                         sx + 66, sya + syn_page * (iz + 1) + 1)
            End If

            ' Month columns begin 80 mm right of sx, matching the first month rule.
            Dim x As Integer = 80
            Dim ss As String
            For i As Integer = 0 To mititbl.Length - 1
                ' The last of the 13 columns reads 支出額０Ｓ, matching the 13th-month column filled in
                ' subDataMk.
                If Not i = mititbl.Length - 1 Then
                    ' For example, with start month 4 the first column reads 支出額４Ｓ and the twelfth
                    ' reads 支出額３Ｓ.
                    ss = "支出額" & StrConv(mititbl(i).ToString.Trim, VbStrConv.Wide) & "Ｓ"
                Else
                    ss = "支出額０Ｓ"
                End If

                If Not IsDBNull(dt.Rows(iz).Item(ss)) Then
                    ' The text was formatted and padded in subDataMk, so it is drawn as stored.
                    g.DrawString(dt.Rows(iz).Item(ss), fontBASE, brBlack, _
                                 sx + x, sya + syn_page * (iz + 1) + 1)
                End If
                ' Month columns are 12 mm apart starting at sx+80, matching the vertical rules
                ' from sx+80 to sx+224.
                x = x + 12
            Next


            If Not IsDBNull(dt.Rows(iz).Item("支出額合計Ｓ")) Then
                g.DrawString(dt.Rows(iz).Item("支出額合計Ｓ"), fontBASE, brBlack, _
                        sx + 238, sya + syn_page * (iz + 1) + 1)
            End If

            If Not IsDBNull(dt.Rows(iz).Item("予算残額Ｓ")) Then
                g.DrawString(dt.Rows(iz).Item("予算残額Ｓ"), fontBASE, brBlack, _
                       sx + 255, sya + syn_page * (iz + 1) + 1)
            End If

            ' A detail row's bottom rule starts at sx+19, leaving the 項 column open so rows of one
            ' 項 read as a group. At GYO 40 the rule runs the full width to close the page.
            If dt.Rows(iz).Item("LINE") = 1 Then
                'LINEの値が１つぎの行にかかるとき、囲み線の箱を消す　改ページ以外
                If dt.Rows(iz).Item("GYO") <> sy_page Then
                    g.DrawLine(penBlack, sx + 19, sya + syn_page * (iz + 2), 280 + mdl_Yohaku, sya + syn_page * (iz + 2))
                Else
                    g.DrawLine(penBlack, sx, sya + syn_page * (iz + 2), 280 + mdl_Yohaku, sya + syn_page * (iz + 2))
                End If
            ElseIf dt.Rows(iz).Item("LINE") = 2 Then
                'LINEの値が２だったら、囲む
                g.DrawLine(penBlack, sx, sya + syn_page * (iz + 2), 280 + mdl_Yohaku, sya + syn_page * (iz + 2))
            ElseIf dt.Rows(iz).Item("LINE") = 3 Then
                'LINEの値が3だったら、囲む
                g.DrawLine(penBlack, sx + 19, sya + syn_page * (iz + 2), 280 + mdl_Yohaku, sya + syn_page * (iz + 2))
            End If

        Next iz
        '項目の縦線群（縦）
        g.DrawLine(penBlack, sx, sya, sx, sya + syn_page * (iz + 1))
        ' Column dividers for 項, 目, ｺｰﾄﾞ and 節. Their x offsets must stay in step with the text
        ' offsets used in the loop.
        g.DrawLine(penBlack, sx + 19, sya, sx + 19, sya + syn_page * (iz + 1))
        g.DrawLine(penBlack, sx + 38, sya, sx + 38, sya + syn_page * (iz + 1))
        g.DrawLine(penBlack, sx + 44, sya, sx + 44, sya + syn_page * (iz + 1))
        '予算額＝支出額
        g.DrawLine(penBlack, sx + 64, sya, sx + 64, sya + syn_page * (iz + 1))
        ' Fourteen rules from sx+80 to sx+224 enclose the 13 month columns at 12 mm each.
        g.DrawLine(penBlack, sx + 80, sya, sx + 80, sya + syn_page * (iz + 1))
        g.DrawLine(penBlack, sx + 92, sya, sx + 92, sya + syn_page * (iz + 1))
        g.DrawLine(penBlack, sx + 104, sya, sx + 104, sya + syn_page * (iz + 1))
        g.DrawLine(penBlack, sx + 116, sya, sx + 116, sya + syn_page * (iz + 1))
        g.DrawLine(penBlack, sx + 128, sya, sx + 128, sya + syn_page * (iz + 1))
        g.DrawLine(penBlack, sx + 140, sya, sx + 140, sya + syn_page * (iz + 1))
        g.DrawLine(penBlack, sx + 152, sya, sx + 152, sya + syn_page * (iz + 1))
        g.DrawLine(penBlack, sx + 164, sya, sx + 164, sya + syn_page * (iz + 1))
        g.DrawLine(penBlack, sx + 176, sya, sx + 176, sya + syn_page * (iz + 1))
        g.DrawLine(penBlack, sx + 188, sya, sx + 188, sya + syn_page * (iz + 1))
        g.DrawLine(penBlack, sx + 200, sya, sx + 200, sya + syn_page * (iz + 1))
        g.DrawLine(penBlack, sx + 212, sya, sx + 212, sya + syn_page * (iz + 1))
        g.DrawLine(penBlack, sx + 224, sya, sx + 224, sya + syn_page * (iz + 1))
        g.DrawLine(penBlack, sx + 236, sya, sx + 236, sya + syn_page * (iz + 1))
        g.DrawLine(penBlack, sx + 252, sya, sx + 252, sya + syn_page * (iz + 1))

        '項目の縦線群（右端）
        g.DrawLine(penBlack, 280 + mdl_Yohaku, sya, 280 + mdl_Yohaku, sya + syn_page * (iz + 1))

        ' Releases the pens, fonts and brush created in this call. A new set is built on every
        ' page.
        penBlack.Dispose()
        penBLACK2.Dispose()
        penWHITE.Dispose()
        fontBASE2.Dispose()
        fontBASE.Dispose()
        fontTitl.Dispose()
        fontMida.Dispose()
        hb.Dispose()

        g.Dispose()
    End Sub

    ''' <summary>
    ''' Returns the given string as is, or "" when it is a DBNull.
    ''' </summary>
    Public Function fncNullSP(ByVal a As String) As String
        If IsDBNull(a) Then
            fncNullSP = ""
        Else
            fncNullSP = a
        End If
    End Function

    ''' <summary>
    ''' Every text value built into SQL in this form goes through this function.
    ''' </summary>
    Private Function fncSqlEsc(ByVal v As Object) As String
        If v Is Nothing OrElse IsDBNull(v) Then
            Return ""
        End If
        ' Doubling the single quote keeps a value inside a SQL string literal; for example, a'b
        ' becomes a''b. Nothing or DBNull become "".
        Return CStr(v).Replace("'", "''")
    End Function

    ''' <summary>
    ''' Closes the form without building or printing anything.
    ''' </summary>
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fills the account combo with group names first and then every 項 of the year, so a chosen
    ''' item is either a group, which contains 同一通帳, or a single 項.
    ''' </summary>
    Private Sub frmPrnTukibetuSishutu_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Using con As New OleDb.OleDbConnection
            con.ConnectionString = mdl_conn
            '項１と同一通帳管理(項２・項３)を連結させ、ほかの会計名と同様に扱う
            '同一通帳管理においては同一通帳管理と項１は同一
            sqlstr = "select distinct 同一通帳管理 from 同一通帳管理"
            ' Group names come first in the list, followed by every 項 for the year. The first
            ' entry is preselected.
            sqlstr &= " where 同一通帳管理 like '%同一%' and 年度=" & mdl_nendo + mdl_西暦開始年
            sqlstr &= " order by 同一通帳管理"
            wdb = New clsDB(sqlstr)
            wdb.pConn = con
            wdb.read()
            ' Group names are added in alphabetical order. subDataMk recognises them by the
            ' substring 同一通帳.
            For ii = 0 To wdb.pTable.Rows.Count - 1
                cmb会計名.Items.Add(wdb.pTable.Rows(ii).Item(0))
            Next

            ' Lists every 項 for the year ordered by 項１, after the group names.
            sqlstr = "select 項 from 同一通帳管理"
            sqlstr &= " where 年度=" & mdl_nendo + mdl_西暦開始年
            sqlstr &= " order by 項１"
            wdb = New clsDB(sqlstr)
            wdb.pConn = con
            wdb.read()
            For ii = 0 To wdb.pTable.Rows.Count - 1
                cmb会計名.Items.Add(wdb.pTable.Rows(ii).Item(0))
            Next
            ' Preselecting the first item gives subDataMk a value even if the user never opens the
            ' list.
            If cmb会計名.Items.Count > 0 Then
                cmb会計名.SelectedIndex = 0
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Selects all text in the sending TextBoxEx so that typing replaces it. The cast requires the
    ''' sender to be a TextBoxEx.
    ''' </summary>
    Private Sub txt年_Enter(sender As Object, e As EventArgs)
        CType(sender, TextBoxEx).SelectAll()
    End Sub
End Class
