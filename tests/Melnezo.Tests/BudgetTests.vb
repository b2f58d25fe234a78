Imports System.Drawing.Printing

''' <summary>
''' 予算入力, 予算増減入力, データ確認, 日計表, 月別支出一覧表, 決算書・備考: behind the licence,
''' on a fresh database, fiscal year 令和6 (2024/4/1 - 2025/4/30), each opened from the main menu.
''' </summary>
Public Class BudgetTests

    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test gets its own menu and a fresh
    ''' database from the constructor.
    ''' </summary>
    Private ReadOnly m_Menu As New frmMainMenu

    Public Sub New()
        FreshDatabase()
        ' The date 2024/6/15 places the menu in fiscal year 令和6, which every Entry below also
        ' writes.
        m_Menu.subInit(New Date(2024, 6, 15))
        ' Books: 一般会計 alone, 旅行会計 sharing its passbook with PTA会計.
        For Each b In {({"1", "一般会計", "しない"}), ({"2", "旅行会計", "同一通帳１"}), ({"3", "PTA会計", "同一通帳１"})}
            Exec("insert into 同一通帳管理 (項１,項,同一通帳管理,年度) values(?,?,?,2024)", b(0), b(1), b(2))
        Next
        For Each a In {({"100001", "一般会計", "諸収入", "会費", "収入"}), ({"100002", "一般会計", "諸収入", "雑収入", "収入"}),
                       ({"150001", "一般会計", "需用費", "消耗品費", "支出"}), ({"150002", "一般会計", "需用費", "印刷費", "支出"}),
                       ({"150003", "一般会計", "役務費", "通信費", "支出"}), ({"250001", "旅行会計", "旅行費", "交通費", "支出"}),
                       ({"350001", "PTA会計", "旅行費", "補助", "支出"})}
            ' The last value is the code's first digit, so 250001 gets "2", the 項１ given to 旅行会計
            ' above.
            Exec("insert into 会計科目マスタ values(4,?,'',?,?,?,?,'','',?,2024)", a(0), a(1), a(2), a(3), a(4), a(0).Substring(0, 1))
        Next
    End Sub

    ''' <summary>An entry of 会計管理 as frmShusiInput3 (or, for 収入予算/支出予算, frmYosanInput) saves it.</summary>
    Private Shared Sub Entry(seq As Integer, d As Date, code As String, shusi As String, amount As Decimal, tekiyo As String,
                             Optional shiharai As String = "")
        ' 項, 目 and 節 come from the account master, so the code must already be there; an unknown
        ' code leaves no row and Rows(0) fails.
        Dim a = Sql("select 項,目,節 from 会計科目マスタ where 会計名コード='" & code & "'").Rows(0)
        ' The amount goes to one column only: 予算額 when 収支 ends in 予算, 収入額 for 収入, 支出額 for 支出, zero
        ' elsewhere; Entry(3, …, "支出", 12000, …) writes 0, 0, 12000. Every entry is 令和6 and 西暦年度
        ' 2024, even one dated in 2025, and 月 and 日 are stored unpadded, "5" and "2".
        Exec("insert into 会計管理 (年度,年月日,会計名コード,摘要,支払先,予算額,収入額,支出額,SEQ,収支,項,目,節,年,月,日,元号,西暦年度) " &
             "values(6,?,?,?,?,?,?,?,?,?,?,?,?,'6',?,?,'令和',2024)",
             d, code, tekiyo, shiharai, If(shusi.EndsWith("予算"), amount, 0D), If(shusi = "収入", amount, 0D), If(shusi = "支出", amount, 0D),
             seq, shusi, a(0), a(1), a(2), CStr(d.Month), CStr(d.Day))
    End Sub

    ''' <summary>The rows of a work table, each as its columns joined by "|".</summary>
    Private Shared Function Rows(text As String) As String()
        ' Each value is trimmed and the columns joined with "|", so a row reads like
        ' "150001|支出予算|10000|90000|-80000|前年の備考" and a DBNull gives an empty field.
        Return Sql(text).Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray.Select(Function(v) v.ToString().Trim()))).ToArray()
    End Function

    ''' <summary>Types into a grid cell as the user does: edit, text, commit.</summary>
    Private Shared Sub Type(grid As DataGridView, row As Integer, col As String, text As String)
        ' Making the cell current and using BeginEdit, the editing control and EndEdit runs the
        ' grid's own edit and commit events, which setting Value directly would not.
        grid.CurrentCell = grid.Rows(row).Cells(col)
        grid.BeginEdit(True)
        grid.EditingControl.Text = text
        grid.EndEdit()
    End Sub

    ''' <summary>Works a modal form now and each time it is shown again (the prints show one preview for each kind).</summary>
    Private Shared Sub EachShowing(f As Form, work As Action)
        ' VisibleChanged fires while the form is still being shown, so BeginInvoke delays the
        ' later runs until the message loop; the handler stays attached, and the direct call
        ' covers the showing already under way.
        AddHandler f.VisibleChanged, Sub() If f.Visible Then f.BeginInvoke(work)
        work()
    End Sub

    ''' <summary>Prints a document's pages on an A4 bitmap, as the preview does, and counts them.</summary>
    Private Shared Function PageCount(doc As PrintDocument) As Integer
        ' One rectangle serves as both margin and page bounds for every page.
        Dim n = 0, bounds As New System.Drawing.Rectangle(0, 0, 827, 1169)
        ' OnPrintPage is protected, so it is reached by reflection and called with no printer or
        ' print controller; exceptions thrown inside arrive wrapped in TargetInvocationException.
        Dim print = doc.GetType().GetMethod("OnPrintPage", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Using bmp As New System.Drawing.Bitmap(bounds.Width, bounds.Height)
            ' Each page gets new event args on the same bitmap, and the count ends only when a
            ' page leaves HasMorePages false.
            Do
                Dim e As New PrintPageEventArgs(System.Drawing.Graphics.FromImage(bmp), bounds, bounds, doc.DefaultPageSettings)
                print.Invoke(doc, {e})
                n += 1
                If Not e.HasMorePages Then Return n
            Loop
        End Using
    End Function

    <Fact>
    Public Sub BudgetInput_SavesIncomeThenExpenseWithTheIncomeTotalHandedOn()
        ' Last year's expense budget gives 前年度予算額 and, with F8, its remark.
        Exec("insert into 会計管理 (年度,年月日,会計名コード,摘要,支払先,予算額,SEQ,予算取込フラグ,収支,西暦年度) values(5,#2023/04/01#,'150001','当初予算額','前年の備考',90000,1,1,'支出予算',2023)")
        ' At this point this is the only row of 会計管理, so the update gives just it the 項, 目 and 節
        ' of 150001.
        Exec("update 会計管理 set 項='一般会計',目='需用費',節='消耗品費'")
        Dim shown As New List(Of String)
        Using boxes As New Dialogs(Sub(f)
                                       If TypeOf f Is frmShusiInput1 Then
                                           Handler(f, "Button1_Click")
                                       ElseIf TypeOf f Is frmYosanInput Then
                                           Dim y = DirectCast(f, frmYosanInput)
                                           shown.Add(y.lbl画面タイトル.Text & " " & y.lbl収入計予算.Text)
                                           ' Each row gets (r+1)*10000, so the two income rows get
                                           ' 10000 and 20000 and the three expense rows 10000,
                                           ' 20000 and 30000.
                                           For r = 0 To y.DgvEx1.Rows.Count - 1
                                               Type(y.DgvEx1, r, "g予算額", CStr((r + 1) * 10000))
                                           Next
                                           ' Only the expense screen uses Button8, which asks the
                                           ' one question asserted below and copies the remark
                                           ' into 支払先 of 150001.
                                           If y.prShusiKBN = "支出" Then Handler(y, "Button8_Click")
                                           Handler(y, "Button12_Click")
                                       End If
                                   End Sub)
            Handler(m_Menu, "Button2_Click")
            Assert.Equal({"前年の備考をコピーしますか？"}, boxes.Messages)
        End Using
        ' The income screen shows an income total of 0; the expense screen shows 30,000, the 10000
        ' + 20000 just saved as income.
        Assert.Equal({"予算書収入科目入力画面 0", "予算書支出科目入力画面 30,000"}, shown)
        ' 比較増減 is 予算額 less 前年度予算額, so 150001 gives 10000 − 90000 = −80000.
        Assert.Equal({"100001|収入予算|10000|0|10000|", "100002|収入予算|20000|0|20000|", "150001|支出予算|10000|90000|-80000|前年の備考",
                      "150002|支出予算|20000|0|20000|", "150003|支出予算|30000|0|30000|"},
                     Rows("select 会計名コード,収支,予算額,前年度予算額,比較増減,支払先 from 会計管理 where 西暦年度=2024 and 予算取込フラグ=1 order by SEQ"))
    End Sub

    <Fact>
    Public Sub BudgetChange_RefusesADayOutsideTheYearThenSavesTheChange()
        ' The only 摘要 in 摘要マスタ予算 is 補正予算, so the frmSelect that Button5 opens can only give that
        ' one.
        Exec("insert into 摘要マスタ予算 values(1,'補正予算')")
        Using boxes As New Dialogs(Sub(f)
                                       If TypeOf f Is frmShusiInput1 Then
                                           Handler(f, "Button1_Click")
                                       ElseIf TypeOf f Is frmSelect Then
                                           Handler(f, "Button1_Click")
                                       ElseIf TypeOf f Is frmYosanZogenInput Then
                                           Dim z = DirectCast(f, frmYosanZogenInput)
                                           ' 令和6/3/10 is 2024/3/10, before the year's first day
                                           ' 2024/04/01, so the first save is refused with the
                                           ' range message; month 5 then saves 2024/05/10.
                                           z.txt年.Text = "6" : z.txt月.Text = "3" : z.txt日.Text = "10"
                                           z.txtコード.Text = "150002"
                                           ' The private txt_Validating handler is invoked for the
                                           ' code box, as leaving it would; the saved row's 項, 目
                                           ' and 節 come from account 150002.
                                           z.GetType().GetMethod("txt_Validating", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(z, {z.txtコード, New ComponentModel.CancelEventArgs})
                                           ' lbl位置 names the box that receives the 摘要 chosen
                                           ' through Button5.
                                           z.lbl位置.Text = "txt摘要"
                                           Handler(z, "Button5_Click")
                                           ' The amount is typed with a sign and a comma and saved
                                           ' as -5000, while the history text below keeps it as
                                           ' typed, "-5,000".
                                           z.txt予算額.Text = "-5,000"
                                           Handler(z, "Button12_Click")
                                           z.txt月.Text = "5"
                                           Handler(z, "Button12_Click")
                                           z.Button1.Select()
                                           Handler(z, "Button1_Click")
                                       End If
                                   End Sub)
            Handler(m_Menu, "Button3_Click")
            Assert.Equal({"日付入力が範囲外です。" & vbCrLf & "2024/04/01～2025/04/30が有効です。"}, boxes.Messages)
        End Using
        Assert.Equal({"2024/05/10 0:00:00|150002|補正予算|-5000|支出予算|一般会計|需用費|印刷費|2024"},
                     Rows("select 年月日,会計名コード,摘要,予算額,収支,項,目,節,西暦年度 from 会計管理"))
        Assert.Equal("1を登録(年月日 2024/05/10)(会計名コード 150002)(摘要 補正予算)(予算額 -5,000)", Sql("select 内容 from 処理履歴").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub BudgetChange_OpenedForASavedRow_SavesAnEditAndClosesAndDeletes()
        ' As 収支/予算データ 検索・修正 opens it for a row of 支出予算: prSeq alone.
        Entry(7, #5/10/2024#, "150002", "支出予算", 5000, "補正予算")
        Entry(8, #5/11/2024#, "150002", "支出予算", 3000, "取消予定")
        Using boxes As New Dialogs(Sub(f)
                                       Dim z = DirectCast(f, frmYosanZogenInput)
                                       ' The dialog callback tells the two openings apart by
                                       ' prSeq: 7 is edited and saved, 8 is deleted after the one
                                       ' confirmation asserted below.
                                       If z.prSeq = 7 Then
                                           z.txt予算額.Text = "7,000"
                                           Handler(z, "Button12_Click")
                                       Else
                                           Handler(z, "Button3_Click")
                                       End If
                                   End Sub)
            For Each seq In {7, 8}
                ' Each screen is opened with prSeq alone and shown modally, so the callback does
                ' its work during ShowDialog.
                Using z As New frmYosanZogenInput With {.prSeq = seq}
                    z.ShowDialog()
                End Using
            Next
            Assert.Equal({"本当に削除しますか？"}, boxes.Messages)
        End Using
        Assert.Equal({"7|7000|支出予算|一般会計"}, Rows("select SEQ,予算額,収支,項 from 会計管理"))
        ' The history text shows the old amount as stored, 5000, and the new one as typed, 7,000.
        Assert.Equal("7を更新(予算額 5000 → 7,000)", Sql("select 内容 from 処理履歴").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub DataCheck_BuildsBothLedgersWithBalancesAndMonthTotals()
        ' One 支出予算 row of 100000, two income entries (50000, 1500) and two expenses (12000, 8000)
        ' across April and May feed both ledgers.
        Entry(1, #4/1/2024#, "150001", "支出予算", 100000, "当初予算額")
        Entry(2, #4/5/2024#, "100001", "収入", 50000, "4月分会費")
        Entry(3, #4/10/2024#, "150001", "支出", 12000, "コピー用紙")
        Entry(4, #5/2/2024#, "150001", "支出", 8000, "トナー")
        Entry(5, #5/20/2024#, "100002", "収入", 1500, "利息")
        Dim views As New List(Of String)
        Using boxes As New Dialogs(Sub(f)
                                       If TypeOf f Is frmSelect処理 Then
                                           ' The first Button1_Click opens the ledger with the
                                           ' default choice; ticking Rb予算整理簿 and clicking again
                                           ' opens the budget book, and Button2 then closes the
                                           ' selection.
                                           Handler(f, "Button1_Click")
                                           DirectCast(f, frmSelect処理).Rb予算整理簿.Checked = True
                                           Handler(f, "Button1_Click")
                                           Handler(f, "Button2_Click")
                                       ElseIf TypeOf f Is frmKinsenSuitoBo Then
                                           ' A book without entries first.
                                           DirectCast(f, frmKinsenSuitoBo).cmb会計名.SelectedItem = "PTA会計"
                                           ' PTA会計 has no entries and gives the one 該当データはありません。
                                           ' message asserted below before 一般会計 is shown.
                                           Handler(f, "Button1_Click")
                                           DirectCast(f, frmKinsenSuitoBo).cmb会計名.SelectedItem = "一般会計"
                                           Handler(f, "Button1_Click")
                                       ElseIf TypeOf f Is frmYosanSeiriBo Then
                                           DirectCast(f, frmYosanSeiriBo).cmb収支.SelectedItem = "支出"
                                           Handler(f, "Button1_Click")
                                       Else
                                           ' The viewers: F5 moves the amounts next to 摘要, the box sorts by SEQ descending.
                                           Dim grid = DirectCast(f.Controls.Find("DgvEx1", True)(0), DataGridView)
                                           ' OnKeyDown is protected and reached by reflection with
                                           ' F5; afterwards column 10 is expected at display
                                           ' position 7.
                                           f.GetType().GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {New KeyEventArgs(Keys.F5)})
                                           DirectCast(f.Controls.Find("ChkNarabi", True)(0), CheckBox).Checked = True
                                           ' After the descending sort the first row shown is the
                                           ' last 累計 row; the two views have 8 and 7 rows, as many
                                           ' as the two work tables.
                                           views.Add(grid.Rows.Count & " " & grid.Columns(10).DisplayIndex & " " & grid.Rows(0).Cells("摘要S").Value.ToString().Trim())
                                           f.Close()
                                       End If
                                   End Sub)
            Handler(m_Menu, "Button5_Click")
            Assert.Equal({"該当データはありません。"}, boxes.Messages)
        End Using
        Assert.Equal({"8 7 （累　計）", "7 7 （累　計）"}, views)
        ' The balance runs 50,000 − 12,000 = 38,000, then − 8,000 = 30,000, then + 1,500 = 31,500;
        ' month total rows leave it empty and 累計 rows repeat it.
        Assert.Equal({"4月分会費|50,000||50,000", "コピー用紙||12,000|38,000", "（　４月分　計）|50,000|12,000|", "（累　計）|50,000|12,000|38,000",
                      "トナー||8,000|30,000", "利息|1,500||31,500", "（　５月分　計）|1,500|8,000|", "（累　計）|51,500|20,000|31,500"},
                     Rows("select 摘要S,収入額S,支出額S,通帳残額S from wk金銭出納簿 order by SEQ"))
        ' For 支出, 収入予定額S holds the budget, 収入額S the spending and 収入未済額S what remains: 100,000 −
        ' 12,000 = 88,000, then − 8,000 = 80,000; May adds no budget, so its total shows 0.
        Assert.Equal({"当初予算額|100,000||100,000", "コピー用紙||12,000|88,000", "（　４月分　計）|100,000|12,000|", "（累　計）|100,000|12,000|88,000",
                      "トナー||8,000|80,000", "（　５月分　計）|0|8,000|", "（累　計）|100,000|20,000|80,000"},
                     Rows("select 摘要S,収入予定額S,収入額S,収入未済額S from wk予算整理簿 order by SEQ"))
    End Sub

    <Fact>
    Public Sub DailyReport_PagesIncomeThenExpenseWithPassbookBalances()
        ' The April entry gives a balance of 50,000 carried into 2024/5/2.
        Entry(1, #4/5/2024#, "100001", "収入", 50000, "前の日の会費")
        ' Fifty income lines of 100 each, alternating between 100001 and 100002, add up to 5,000
        ' on 5/2.
        For i = 2 To 51
            Entry(i, #5/2/2024#, If(i Mod 2 = 0, "100001", "100002"), "収入", 100, "会費" & i)
        Next
        Entry(52, #5/2/2024#, "150001", "支出", 12000, "コピー用紙", "文具店")
        Entry(53, #5/2/2024#, "250001", "支出", 3000, "バス代", "交通")
        Entry(54, #5/2/2024#, "350001", "支出", 2000, "補助", "PTA")
        Dim printed As New List(Of String)
        Using boxes As New Dialogs(Sub(f)
                                       If TypeOf f Is frmPrnNikkei Then
                                           Dim p = DirectCast(f, frmPrnNikkei)
                                           ' 令和6/3/31 is 2024/3/31, before the fiscal year, and
                                           ' gives the one 年度が間違っています。 message.
                                           p.txt年.Text = "6" : p.txt月.Text = "3" : p.txt日.Text = "31"
                                           Handler(p, "Button1_Click")
                                           p.txt月.Text = "5" : p.txt日.Text = "2"
                                           Handler(p, "Button1_Click")
                                           ' 再計算する, with a book that 同一通帳管理 does not list: it stands alone
                                           Exec("insert into 会計科目マスタ values(4,'450001','','後援会','雑費','雑費','支出','','','4',2024)")
                                           Entry(55, #5/2/2024#, "450001", "支出", 1000, "花代", "花屋")
                                           p.chk登録順印刷.Checked = True
                                           Handler(p, "Button1_Click")
                                           p.Close()
                                       Else
                                           Dim doc = DirectCast(f, PrintPreviewDialog).Document
                                           EachShowing(f, Sub()
                                                              ' Only rows with SEQK 0 or above 50 are kept, and a
                                                              ' balance is shown only when SEQK is above 0.
                                                              Dim t = Sql("select 項,支出額Ｓ,通帳残額Ｓ,SEQK from wk日計表 order by SEQ")
                                                              Try
                                                                  printed.Add(PageCount(doc) & " " & String.Join(",", t.Rows.Cast(Of DataRow).
                                                                      Where(Function(r) CInt(r("SEQK")) = 0 OrElse CInt(r("SEQK")) > 50).
                                                                      Select(Function(r) (r(0) & " " & r(1).Trim() & " " & If(CInt(r(3)) > 0, r(2).Trim(), "")).Trim())))
                                                              Catch ex As Reflection.TargetInvocationException
                                                                  ' A failure while printing arrives wrapped by
                                                                  ' reflection; its inner message is recorded instead,
                                                                  ' so the list comparison shows it.
                                                                  printed.Add(ex.InnerException.Message)
                                                              End Try
                                                              f.Close()
                                                          End Sub)
                                       End If
                                   End Sub)
            Handler(m_Menu, "Button6_Click")
            Assert.Equal({"年度が間違っています。"}, boxes.Messages)
        End Using
        ' 50 income lines, their subtotal and the day's total fill two pages; the balance runs on from the day before;
        ' 再計算する gives the same balances.
        Assert.Equal({"2 一般会計 100 55,000,5,000,5,000",
                      "1 一般会計 12,000 43,000,12,000,旅行会計 3,000 -3,000,3,000,PTA会計 2,000 -5,000,2,000,17,000",
                      "2 一般会計 100 55,000,5,000,5,000",
                      "1 後援会 1,000 -1,000,1,000,一般会計 12,000 43,000,12,000,旅行会計 3,000 -3,000,3,000,PTA会計 2,000 -5,000,2,000,18,000"},
                     printed)
    End Sub

    <Fact>
    Public Sub MonthlyExpense_FillsThirteenMonthColumnsFromTheStartMonth()
        ' 2025/4/20 lies in the 出納整理期間 up to 2025/4/30 and lands in 支出額０S, the 13th column;
        ' 2025/1/20 goes to 支出額１S.
        Entry(1, #4/1/2024#, "150001", "支出予算", 100000, "当初予算額")
        Entry(2, #4/10/2024#, "150001", "支出", 12000, "コピー用紙")
        Entry(3, #5/2/2024#, "150002", "支出", 5000, "印刷代")
        Entry(4, #1/20/2025#, "150003", "支出", 840, "切手")
        Entry(5, #4/20/2025#, "150001", "支出", 1000, "出納整理期間")
        Dim pages = 0
        Using boxes As New Dialogs(Sub(f)
                                       If TypeOf f Is frmPrnTukibetuSishutu Then
                                           Dim p = DirectCast(f, frmPrnTukibetuSishutu)
                                           p.cmb会計名.SelectedItem = "一般会計"
                                           p.chk目計印字.Checked = True
                                           Handler(p, "Button1_Click")
                                           p.Close()
                                       Else
                                           ' The preview's document is printed by PageCount, and
                                           ' the whole report is expected to fit on one page.
                                           pages = PageCount(DirectCast(f, PrintPreviewDialog).Document)
                                           f.Close()
                                       End If
                                   End Sub)
            Handler(m_Menu, "Button7_Click")
            Assert.Empty(boxes.Messages)
        End Using
        Assert.Equal(1, pages)
        ' April of the next year is the 13th column (支出額０).
        Assert.Equal({"消耗品費|100,000|12,000||||1,000|13,000|87,000", "印刷費|0||5,000||||5,000|-5,000",
                      "(目)計|100,000|12,000|5,000|||1,000|18,000|82,000", "通信費|0||||840||840|-840",
                      "(目)計|0||||840||840|-840", "合計|100,000|12,000|5,000||840|1,000|18,840|81,160"},
                     Rows("select 節,予算額S,支出額４S,支出額５S,支出額１２S,支出額１S,支出額０S,支出額合計S,予算残額S from wk月別支出 order by SEQ"))
    End Sub

    <Fact>
    Public Sub MonthlyExpense_KeepsTheTotalsOfEach項OfAPassbookApartWhenTheyShareA目()
        ' 旅行会計 and PTA会計 share a passbook and both have the 目 旅行費.
        Entry(1, #4/10/2024#, "250001", "支出", 12000, "バス")
        Entry(2, #5/2/2024#, "350001", "支出", 8000, "補助")
        Using boxes As New Dialogs(Sub(f)
                                       If TypeOf f Is frmPrnTukibetuSishutu Then
                                           ' Choosing the passbook name 同一通帳１ prints both books
                                           ' that share it, each 項 with its own rows and totals.
                                           DirectCast(f, frmPrnTukibetuSishutu).cmb会計名.SelectedItem = "同一通帳１"
                                           DirectCast(f, frmPrnTukibetuSishutu).chk目計印字.Checked = True
                                           Handler(f, "Button1_Click")
                                       End If
                                       ' Every form, the preview included, is closed right after
                                       ' its work.
                                       f.Close()
                                   End Sub)
            Handler(m_Menu, "Button7_Click")
        End Using
        Assert.Equal({"旅行会計|交通費|12,000", "旅行会計|(目)計|12,000", "旅行会計|合計|12,000",
                      "PTA会計|補助|8,000", "PTA会計|(目)計|8,000", "PTA会計|合計|8,000"},
                     Rows("select 項,節,支出額合計S from wk月別支出 order by SEQ"))
    End Sub

    <Fact>
    Public Sub SettlementRemarks_ListsThisYearsAccountsAndSavesARemark()
        ' The 2023 row supplies the remark that Button8 copies after the question; the 2024 row
        ' for 199999, an account not in the master, is expected not to survive the save.
        Exec("insert into wk決算書備考 values('150001','消耗品費','需用費','昨年の備考',2,'一般会計',2023)")
        Exec("insert into wk決算書備考 values('199999','旧科目','旧','消える',2,'一般会計',2024)")
        Dim grids = ""
        Using boxes As New Dialogs(Sub(f)
                                       If TypeOf f Is frmShusiInput1 Then
                                           Handler(f, "Button1_Click")
                                       ElseIf TypeOf f Is frmKessanBiko Then
                                           Dim k = DirectCast(f, frmKessanBiko)
                                           ' lbl会計 shows 一般会計; DgvEx1 lists its 2 income accounts
                                           ' and DgvEx2 its 3 expense accounts.
                                           grids = k.lbl会計.Text & " " & k.DgvEx1.Rows.Count & " " & k.DgvEx2.Rows.Count
                                           Handler(k, "Button8_Click")
                                           ' 40 characters: the income remark holds 36 bytes.
                                           Type(k.DgvEx1, 0, "備考", "abcdefghijklmnopqrstuvwxyz0123456789ABCD")
                                           ' One that begins with a space is cut whole, then trimmed.
                                           Type(k.DgvEx1, 1, "備考", "　繰越金")
                                           ' Button12_Click saves both grids; 収支 is stored as 1
                                           ' for income and 2 for expense, and the 36-character
                                           ' cut keeps exactly
                                           ' "abcdefghijklmnopqrstuvwxyz0123456789".
                                           Handler(k, "Button12_Click")
                                       End If
                                   End Sub)
            Handler(m_Menu, "Button8_Click")
            Assert.Equal({"前年の備考をコピーしますか？"}, boxes.Messages)
        End Using
        Assert.Equal("一般会計 2 3", grids)
        ' Only 150001 carries the copied 昨年の備考; the other expense accounts are saved with an empty
        ' remark.
        Assert.Equal({"100001|会費|諸収入|abcdefghijklmnopqrstuvwxyz0123456789|1", "100002|雑収入|諸収入|繰越金|1",
                      "150001|消耗品費|需用費|昨年の備考|2", "150002|印刷費|需用費||2", "150003|通信費|役務費||2"},
                     Rows("select 会計名コード,会計名,目,備考,収支 from wk決算書備考 where 西暦年=2024 order by 収支,会計名コード"))
    End Sub
End Class
