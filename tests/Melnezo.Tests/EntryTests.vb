Imports System.ComponentModel
Imports System.Reflection

''' <summary>
''' 収支データ入力, 収支/予算データ 検索・修正, 出力調書指定: behind the licence, on a fresh database
''' with one book (項１ 1, 一般会計) and an income and an expense account in fiscal year 2024 (令和6).
''' </summary>
Public Class EntryTests

    ''' <summary>
    ''' subInit for 1 June 2024 sets the fiscal-year globals the screens read. An empty mdl_Auth
    ''' puts no limit on which books are shown, and the first test narrows it.
    ''' </summary>
    Public Sub New()
        FreshDatabase()
        Dim menu As New frmMainMenu
        menu.subInit(New Date(2024, 6, 1))
        mdl_User = "admin"
        mdl_Auth = ""
        Exec("insert into 同一通帳管理 (項１, 項, 年度) values (?, ?, ?)", "1", "一般会計", 2024)
        ' Each array holds the code, 目, the name used for both 会計名 and 節, and 収支, in that order.
        For Each a In {({"110101", "授業料", "授業料", "収入"}), ({"120101", "需用費", "消耗品費", "支出"})}
            Exec("insert into 会計科目マスタ (会計名コード, 会計名, 項, 目, 節, 収支, 項１, 年度) values (?, ?, ?, ?, ?, ?, ?, ?)",
                 a(0), a(2), "一般会計", a(1), a(2), a(3), "1", 2024)
        Next
    End Sub

    ''' <summary>Answers the dialogs; each modal form goes to the action given for its type, or is closed. Opened lists their types.</summary>
    Private Class Screens
        Inherits Dialogs
        ''' <summary>
        ''' Opened records each modal form type as it appears, including forms closed without a Work
        ''' entry, so a test can count how often a screen appeared.
        ''' </summary>
        Public ReadOnly Opened As New List(Of Type)
        ''' <summary>
        ''' Tests fill Work before the first screen opens, and they can replace an entry between
        ''' screens to change what the next appearance does.
        ''' </summary>
        Public ReadOnly Work As New Dictionary(Of Type, Action(Of Form))

        Public Sub New()
            ' Dialogs calls OnForm for each modal form. A form with no entry is closed at once so
            ' that the caller's ShowDialog returns.
            OnForm = Sub(f)
                         Opened.Add(f.GetType())
                         Dim act As Action(Of Form) = Nothing
                         If Work.TryGetValue(f.GetType(), act) Then act(f) Else f.Close()
                     End Sub
        End Sub
    End Class

    ''' <summary>Runs one of a form's private handlers as a box raises it.</summary>
    Private Shared Sub Raise(form As Form, name As String, box As Control, e As EventArgs)
        ' The handlers are private instance methods, so reflection finds them by name. The box and
        ' the event arguments are passed as the handler's sender and e.
        form.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, {box, e})
    End Sub

    ''' <summary>Runs a text box's Validating handler as leaving the box does; False when it refuses.</summary>
    Private Shared Function Leave(form As Form, box As Control) As Boolean
        ' Cancel starts False. The handler sets it to refuse the value, and the return value
        ' inverts it.
        Dim e As New CancelEventArgs
        Raise(form, "txt_Validating", box, e)
        Return Not e.Cancel
    End Function

    ''' <summary>Types one row into frmShusiInput3: date, code unless picked (leaving it fills 項/目/節/収支), 摘要, payee, amount.</summary>
    Private Shared Sub Type(f As frmShusiInput3, nen As String, tsuki As String, hi As String, code As String, tekiyo As String, payee As String, amount As String)
        f.txt年.Text = nen
        f.txt月.Text = tsuki
        f.txt日.Text = hi
        ' An empty code keeps whatever the box already holds, such as a code chosen in the picker,
        ' and skips that box's Validating.
        If code <> "" Then
            f.txtコード.Text = code
            Leave(f, f.txtコード)
        End If
        f.txt摘要.Text = tekiyo
        f.txt支払先.Text = payee
        ' The amount goes into 収入額 or 支出額 according to the 収支 shown, which the code's Validating
        ' filled. Leaving that box runs its own checks.
        Dim box = If(f.txt収支.Text = "収入", f.txt収入額, f.txt支出額)
        box.Text = amount
        Leave(f, box)
    End Sub

    Private Shared Function Rows(query As String) As String()
        ' Date values become yyyy/MM/dd and everything else is left to String.Join. Each row
        ' becomes one string joined with |.
        Return Sql(query).Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray.Select(Function(v) If(TypeOf v Is Date, CDate(v).ToString("yyyy/MM/dd"), v)))).ToArray()
    End Function

    <Fact>
    Public Sub ShusiInput_EntersAnIncomeAndAnExpenseRow_RefusesADateOutsideTheYear()
        ' A user whose 権限 is 一般会計 sees that book alone, and its codes alone in the code picker.
        mdl_Auth = "一般会計"
        ' A second book 特別会計 and its income code 210101 must stay hidden from this user, so the
        ' book list counts 1 and the picker lists only 110101 and 120101.
        Exec("insert into 同一通帳管理 (項１, 項, 年度) values (?, ?, ?)", "2", "特別会計", 2024)
        Exec("insert into 会計科目マスタ (会計名コード, 会計名, 項, 目, 節, 収支, 項１, 年度) values ('210101', '寄付金', '特別会計', '寄付金', '寄付金', '収入', '2', 2024)")
        Dim books As Integer, codes As String = Nothing, filled As String = Nothing
        Using s As New Screens()
            s.Work(GetType(frmShusiInput1)) = Sub(f)
                                                  books = CType(f, frmShusiInput1).DgvEx1.Rows.Count
                                                  Handler(f, "Button1_Click")
                                              End Sub
            s.Work(GetType(frmSelect)) = Sub(f)
                                             Dim p = CType(f, frmSelect)
                                             codes = String.Join(",", p.DgvEx1.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value))
                                             ' Row 1 of the picker is 120101, the code the later
                                             ' row typed with an empty code takes.
                                             p.DgvEx1.CurrentCell = p.DgvEx1(0, 1)
                                             Handler(p, "Button1_Click")
                                         End Sub
            s.Work(GetType(frmShusiInput3)) =
                Sub(f)
                    Dim e = CType(f, frmShusiInput3)
                    ' 2024/03/31 (令和6) falls before the year starts on 1 April 2024. Button12
                    ' shows the range message and saves nothing, so the next row becomes SEQ 1.
                    Type(e, "6", "3", "31", "110101", "授業料", "", "1000")
                    Handler(e, "Button12_Click")
                    ' "32,280" typed with a comma is stored as 32280.
                    Type(e, "6", "5", "10", "110101", "授業料 ５月分", "", "32,280")
                    Handler(e, "Button12_Click")
                    ' F5 in the code box: the code picked, focus moves on and the box's Validating fills 項/目/節/収支.
                    Raise(e, "txt_Enter", e.txtコード, EventArgs.Empty)
                    Handler(e, "Button5_Click")
                    filled = e.txt収支.Text & " " & e.lbl目.Text & " " & e.Button12.Enabled
                    ' With the code left empty, 120101 from the picker is kept. This row is saved
                    ' as SEQ 2 under the same 伝番 1 as the first.
                    Type(e, "6", "5", "12", "", "コピー用紙", "文具店", "5400")
                    Handler(e, "Button12_Click")
                    Handler(e, "Button1_Click")
                End Sub
            ' sub収支入力 opens the screens in turn, and each modal one is answered by the Work
            ' entries above.
            sub収支入力()
            Assert.Equal((1, "110101,120101", "支出 需用費 True"), (books, codes, filled))
            ' Only the March row is refused. The range shown, 2024/04/01 to 2025/04/30, is the one
            ' fnc年度内日付chk checks in the validation test.
            Assert.Equal({"日付入力が範囲外です。" & vbCrLf & "2024/04/01～2025/04/30が有効です。"}, s.Messages)
            ' F1 with rows flagged for the 調書 opens its print.
            Assert.Equal(1, s.Opened.Where(Function(t) t Is GetType(frmPrnChosho)).Count())
        End Using
        ' Both 年度 6 and 西暦年度 2024 are stored, and both saved rows have 支出調書 1.
        Assert.Equal({"1|1|2024|6|2024/05/10|110101|収入|一般会計|授業料|授業料|授業料 ５月分||32280|0|1|令和",
                      "2|1|2024|6|2024/05/12|120101|支出|一般会計|需用費|消耗品費|コピー用紙|文具店|0|5400|1|令和"},
                     Rows("select SEQ, 伝番, 西暦年度, 年度, 年月日, 会計名コード, 収支, 項, 目, 節, 摘要, 支払先, 収入額, 支出額, 支出調書, 元号 from 会計管理 order by SEQ"))
        ' Each save writes one 処理履歴 entry listing the fields with amounts comma-grouped, and 支払先
        ' appears only when it was given.
        Assert.Equal({"1|収支データ入力|No: 1を登録(年月日:2024/05/10)(会計名コード:110101)(摘要:授業料 ５月分)(収入額:32,280)(支出額:0)",
                      "2|収支データ入力|No: 2を登録(年月日:2024/05/12)(会計名コード:120101)(摘要:コピー用紙)(支払先:文具店)(収入額:0)(支出額:5,400)"},
                     Rows("select SEQ, 処理名, 内容 from 処理履歴 order by SEQ"))
    End Sub

    <Fact>
    Public Sub ShusiInput_F12WithACodeMissingFromTheMasterSavesNothing()
        ' F12 moves focus off the code box: its Validating refuses the code, and the save stops there.
        Using s As New Screens()
            s.Work(GetType(frmShusiInput1)) = Sub(f) Handler(f, "Button1_Click")
            s.Work(GetType(frmShusiInput3)) =
                Sub(f)
                    Dim e = CType(f, frmShusiInput3)
                    Type(e, "6", "5", "10", "110101", "授業料", "", "1000")
                    ' Making the code box active ensures that the save's focus change runs its
                    ' Validating on 999999.
                    e.ActiveControl = e.txtコード
                    e.txtコード.Text = "999999"
                    Handler(e, "Button12_Click")
                    Handler(e, "Button1_Click")
                End Sub
            sub収支入力()
            Assert.Equal({"コードが会計科目マスタに設定されていません"}, s.Messages)
        End Using
        ' The row typed before the code was changed is not saved either.
        Assert.Empty(Rows("select SEQ from 会計管理"))
    End Sub

    ''' <summary>A 会計管理 row as frmShusiInput3 saves it, for fiscal year 西暦年度 (令和 era).</summary>
    Private Shared Sub Ledger(seq As Integer, denban As Integer, day As Date, code As String, moku As String, setsu As String, kind As String, tekiyo As String, payee As String, amount As Decimal, Optional year As Integer = 2024)
        ' The values bind by position, so they must follow the column list. For example, day
        ' 2024-05-12 with year 2024 gives 年度 6 and 年 "6", and only the column matching kind gets
        ' the amount.
        Exec("insert into 会計管理 (年度, 年月日, 会計名コード, 支出調書, 摘要, 支払先, 収入額, 支出額, SEQ, 収支, 項, 目, 節, 年, 月, 日, 元号, 伝番, 西暦年度, 摘要2) " &
             "values (?, ?, ?, 0, ?, ?, ?, ?, ?, ?, '一般会計', ?, ?, ?, ?, ?, '令和', ?, ?, '')",
             year - 2018, day, code, tekiyo, payee, If(kind = "収入", amount, 0D), If(kind = "支出", amount, 0D), seq, kind, moku, setsu,
             CStr(day.Year - 2018), CStr(day.Month), CStr(day.Day), denban, year)
    End Sub

    <Fact>
    Public Sub ShusiInput_AnExpenseOpenedForEditing_PrintsItsSettlementAndIsDeletedWithTheReasonIn処理履歴()
        Ledger(7, 3, New Date(2024, 5, 12), "120101", "需用費", "消耗品費", "支出", "コピー用紙 Ａ４", "文具店", 5400)
        Dim zento As DataTable = Nothing
        Using s As New Screens()
            ' Button7 prints and Button3 deletes. Dialogs answers the delete confirmation so the
            ' deletion goes ahead, and then frmMsgInput asks for the reason.
            s.Work(GetType(frmShusiInput3)) = Sub(f)
                                                  Handler(f, "Button7_Click")
                                                  Handler(f, "Button3_Click")
                                              End Sub
            s.Work(GetType(frmPrnZento)) = Sub(f)
                                               ' AllPrintTbl is read before closing and holds the
                                               ' rows the print draws.
                                               zento = CType(f, frmPrnZento).AllPrintTbl
                                               f.Close()
                                           End Sub
            s.Work(GetType(frmMsgInput)) = Sub(f)
                                               CType(f, frmMsgInput).txtMsg.Text = "二重入力"
                                               Handler(f, "Button1_Click")
                                           End Sub
            ' prSeq 7 opens the existing row for editing instead of a blank entry.
            Dim edit As New frmShusiInput3 With {.prSeq = 7}
            edit.ShowDialog()
            Assert.Equal({"本当に削除しますか？"}, s.Messages)
        End Using
        ' The printed row shows 令和 6, 伝番 3 and the amount as 5,400, with an empty field before the
        ' amount.
        Assert.Equal("令和 6|3|一般会計|需用費|消耗品費|2024/05/12|コピー用紙 Ａ４||5,400",
                     String.Join("|", zento.Rows(0).ItemArray.Select(Function(v) If(TypeOf v Is Date, CDate(v).ToString("yyyy/MM/dd"), v))))
        Assert.Empty(Sql("select * from 会計管理").Rows)
        Assert.Equal({"収支データ入力の削除|(項:一般会計)(目:需用費)(節:消耗品費)(伝票番号:3)(年月日:2024/05/12)(収支:支出)(金額:5,400)(摘要:コピー用紙 Ａ４)を削除　理由→二重入力|admin"},
                     Rows("select 処理名, 内容, ユーザー from 処理履歴"))
    End Sub

    <Fact>
    Public Sub ShusiInput_LeavingWithFlaggedRows_DrawsTheir調書_TitleWhereThePageSays_AndClearsTheFlags()
        Ledger(1, 1, New Date(2024, 5, 12), "120101", "需用費", "消耗品費", "支出", "コピー用紙", "文具店", 5400)
        Ledger(2, 2, New Date(2024, 5, 20), "120101", "需用費", "消耗品費", "支出", "トナー", "文具店", 1200)
        ' Flagging both rows makes leaving the screen print their 支出調書 and then reset each flag to
        ' 0.
        Exec("update 会計管理 set 支出調書 = 1")
        ' The pages of the 支出 preview drawn at 100 dpi, and the ink found where the title stands (x 82-130 mm, y 20-28 mm).
        Dim inked As New List(Of Boolean)
        Using s As New Screens()
            s.Work(GetType(frmShusiInput3)) = Sub(f) Handler(f, "Button1_Click")
            s.Work(GetType(frmPrnChosho)) = Sub(f) Handler(f, "Button1_Click")
            s.Work(GetType(PrintPreviewDialog)) =
                Sub(f)
                    ' PreviewPrintController renders the pages to images instead of sending them
                    ' to a printer.
                    Dim ctl As New Drawing.Printing.PreviewPrintController
                    Dim doc = CType(f, PrintPreviewDialog).Document
                    doc.PrintController = ctl
                    doc.Print()
                    For Each page In ctl.GetPreviewPageInfo()
                        ' 827×1169 pixels is A4 at 100 dpi, about 3.94 px per mm. So x 82–130 mm
                        ' is pixels 323–512 (Range(323,190)) and y 20–28 mm is pixels 79–109
                        ' (Range(79,31)).
                        Using bmp As New Drawing.Bitmap(827, 1169), g = Drawing.Graphics.FromImage(bmp)
                            g.Clear(Drawing.Color.White)
                            g.DrawImage(page.Image, 0, 0, 827, 1169)
                            ' Any pixel with red below 128 counts as ink, and each page adds one
                            ' entry.
                            inked.Add(Enumerable.Range(323, 190).Any(Function(x) Enumerable.Range(79, 31).Any(Function(y) bmp.GetPixel(x, y).R < 128)))
                        End Using
                    Next
                    f.Close()
                End Sub
            Dim entry As New frmShusiInput3
            entry.ShowDialog()
            Assert.Empty(s.Messages)
        End Using
        Assert.Equal({True, True}, inked)
        Assert.Equal({"0", "0"}, Rows("select 支出調書 from 会計管理"))
    End Sub

    <Fact>
    Public Sub ShusiInput_LeavingPrintsThe支出調書OfTheBooksChoshoSeeteiLeftOn()
        Exec("insert into 同一通帳管理 (項１, 項, 年度) values (?, ?, ?)", "2", "特別会計", 2024)
        Ledger(1, 1, New Date(2024, 5, 12), "120101", "需用費", "消耗品費", "支出", "コピー用紙", "文具店", 5400)
        Ledger(2, 1, New Date(2024, 5, 20), "220101", "備品費", "備品費", "支出", "譜面台", "楽器店", 8800)
        Exec("update 会計管理 set 支出調書 = 1")
        Dim printed As String = Nothing, pages As Integer
        Using s As New Screens()
            ' Book 1: 収入 on, 支出 off; book 2: 支出 on.
            s.Work(GetType(frmChoshoSeetei)) = Sub(f)
                                                   Dim c = CType(f, frmChoshoSeetei)
                                                   ' These ticks are saved to 出力調書マスタ by the F12 key
                                                   ' handler before the entry screen opens.
                                                   c.DgvEx1.Rows(0).Cells(4).Value = True
                                                   c.DgvEx1.Rows(1).Cells(2).Value = True
                                                   Handler(c, "frmChoshoSeetei_KeyDown", New KeyEventArgs(Keys.F12))
                                               End Sub
            s.Work(GetType(frmShusiInput3)) = Sub(f) Handler(f, "Button1_Click")
            s.Work(GetType(frmPrnChosho)) = Sub(f) Handler(f, "Button1_Click")
            s.Work(GetType(PrintPreviewDialog)) = Sub(f)
                                                      Dim ctl As New Drawing.Printing.PreviewPrintController
                                                      Dim doc = CType(f, PrintPreviewDialog).Document
                                                      doc.PrintController = ctl
                                                      doc.Print()
                                                      pages = ctl.GetPreviewPageInfo().Length
                                                      ' wk調書 is read while the preview is still open, so
                                                      ' it holds the rows being printed.
                                                      printed = String.Join(" ", Rows("select 会計名コード, 摘要Ｓ from wk調書"))
                                                      f.Close()
                                                  End Sub
            Dim choices As New frmChoshoSeetei
            choices.ShowDialog()
            Dim entry As New frmShusiInput3
            entry.ShowDialog()
            Assert.Empty(s.Messages)
        End Using
        ' One page with only 220101 譜面台 shows that the 120101 row was left out by its book's
        ' setting.
        Assert.Equal((1, "220101|譜面台"), (pages, printed))
    End Sub

    <Fact>
    Public Sub ShusiInput_Checks_DateInTheYear_BoxRanges_CodeInTheMaster_AmountAnd摘要()
        ' The year runs from the start month's first day to the last day of the start month a year on.
        Assert.Equal({False, True, True, False},
                     {New Date(2024, 3, 31), New Date(2024, 4, 1), New Date(2025, 4, 30), New Date(2025, 5, 1)}.Select(Function(d) fnc年度内日付chk(d)))
        ' prKaikeiKbn "1" puts the screen on book 1 when it is shown directly, without going
        ' through frmShusiInput1.
        Using s As New Screens(), e As New frmShusiInput3 With {.prKaikeiKbn = "1"}
            e.Show()
            ' Month 13 is refused. With 年 6 and 月 6, day 31 is refused and day 30 accepted, so the
            ' day check follows the month's length.
            e.txt月.Text = "13"
            e.txt年.Text = "6"
            Assert.False(Leave(e, e.txt月))
            e.txt月.Text = "6"
            e.txt日.Text = "31"
            Assert.False(Leave(e, e.txt日))
            e.txt日.Text = "30"
            Assert.True(Leave(e, e.txt日))
            e.txtコード.Text = "130101"
            Assert.False(Leave(e, e.txtコード))
            ' An amount of 0 with a 摘要, or an amount with no 摘要, gives the same message and saves
            ' nothing.
            Type(e, "6", "6", "30", "120101", "コピー用紙", "", "0")
            Handler(e, "Button12_Click")
            Type(e, "6", "6", "30", "120101", "", "", "5400")
            Handler(e, "Button12_Click")
            Assert.Equal({"入力が正しくありません(範囲外)", "入力が正しくありません(範囲外)", "コードが会計科目マスタに設定されていません",
                          "収入額または支出額、摘要は入力してください。", "収入額または支出額、摘要は入力してください。"}, s.Messages)
        End Using
        Assert.Empty(Sql("select * from 会計管理").Rows)
    End Sub

    <Fact>
    Public Sub ShusiSearch_SearchesTheYearsExpenses_TotalsThem_HandsThemOn_AndEditsOne()
        Ledger(1, 1, New Date(2024, 5, 10), "110101", "授業料", "授業料", "収入", "授業料 ５月分", "", 32280)
        Ledger(2, 1, New Date(2024, 5, 12), "120101", "需用費", "消耗品費", "支出", "コピー用紙", "文具店", 5400)
        Ledger(3, 2, New Date(2024, 5, 20), "120101", "需用費", "消耗品費", "支出", "トナー", "文具店", 1200)
        ' SEQ 4 belongs to fiscal year 2023, so the list shows only the three 2024 rows.
        Ledger(4, 1, New Date(2023, 5, 20), "120101", "需用費", "消耗品費", "支出", "前年度", "文具店", 999, 2023)
        Dim listed, handed As Integer
        Using s As New Screens()
            s.Work(GetType(frmShusi修正検索)) =
                Sub(f)
                    Dim k = CType(f, frmShusi修正検索)
                    listed = k.DgvEx1.Rows.Count
                    k.chk収支.Checked = True
                    ' With the 収支 box ticked, index 2 narrows the search to the two expenses, SEQ
                    ' 2 and 3.
                    k.cmb収支.SelectedIndex = 2
                    Handler(k, "Button12_Click")
                    handed = k.DgvEx1.Rows.Count
                    Handler(k, "Button11_Click")
                    Handler(k, "Button8_Click")
                    k.DgvEx1.CurrentCell = k.DgvEx1(0, 1)
                    Handler(k, "Button7_Click")
                    Handler(k, "Button1_Click")
                End Sub
            s.Work(GetType(frmNetBankingSetting)) = Sub(f)
                                                        ' The net-banking table's row count, times ten, is
                                                        ' added to the found count, so 22 means 2 rows found
                                                        ' and 2 handed on.
                                                        handed += 10 * CType(f, frmNetBankingSetting).wTable.Rows.Count
                                                        f.Close()
                                                    End Sub
            s.Work(GetType(frmShusiInput3)) = Sub(f)
                                                  Dim e = CType(f, frmShusiInput3)
                                                  e.txt支出額.Text = "6000"
                                                  ' Leaving the box and saving records 5400 → 6,000 in
                                                  ' 処理履歴 and sets 支出調書 to 1.
                                                  Leave(e, e.txt支出額)
                                                  Handler(e, "Button12_Click")
                                              End Sub
            Dim search As New frmShusi修正検索
            search.ShowDialog()
            ' The expense total 6,600 is 5,400 + 1,200, the amounts before the edit.
            Assert.Equal({"収入額合計 : 0" & vbCrLf & "支出額合計 : 6,600"}, s.Messages)
            Assert.Equal(1, s.Opened.Where(Function(t) t Is GetType(frmPrnChosho)).Count())
        End Using
        ' The year's three rows listed, its two expenses found and handed to net banking.
        Assert.Equal((3, 22), (listed, handed))
        ' Filtering out the amount 1200 drops SEQ 3 and leaves only the edited row.
        Assert.Equal({"2|6000|1"}, Rows("select SEQ, 支出額, 支出調書 from 会計管理 where 支出額 <> 1200 and 支出調書 = 1"))
        Assert.Equal({"収支データ入力|No: 2を更新(支出額:5400 → 6,000)"}, Rows("select 処理名, 内容 from 処理履歴"))
    End Sub

    <Fact>
    Public Sub AYearWithoutData_M4SaysSoWithTheEra_M9ListsNoBook()
        ' With no 同一通帳管理 rows, the search screen shows the no-data message with the era year 令和6,
        ' and the 調書 screen adds no message.
        Exec("delete from 同一通帳管理")
        Using s As New Screens()
            Dim search As New frmShusi修正検索
            search.ShowDialog()
            Dim choices As New frmChoshoSeetei
            choices.ShowDialog()
            Assert.Equal({"令和6年度のデータはありません"}, s.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub ChoshoSeetei_SavesThe調書ChoicesPerBookIn出力調書マスタ_AndShowsThemAgain()
        Exec("insert into 同一通帳管理 (項１, 項, 年度) values (?, ?, ?)", "2", "特別会計", 2024)
        Dim shown As String = Nothing
        Using s As New Screens()
            s.Work(GetType(frmChoshoSeetei)) = Sub(f)
                                                   Dim c = CType(f, frmChoshoSeetei)
                                                   ' Ticks are saved as 1 and blanks as 0. On
                                                   ' reopening, the cells read 項１, 項, then the four
                                                   ' flags as True/False.
                                                   c.DgvEx1.Rows(0).Cells(2).Value = True
                                                   c.DgvEx1.Rows(1).Cells(4).Value = True
                                                   c.DgvEx1.Rows(1).Cells(5).Value = True
                                                   Handler(c, "frmChoshoSeetei_KeyDown", New KeyEventArgs(Keys.F12))
                                               End Sub
            Dim first As New frmChoshoSeetei
            first.ShowDialog()
            ' Replacing the Work entry makes the second opening read the grid back without saving.
            s.Work(GetType(frmChoshoSeetei)) = Sub(f)
                                                   shown = String.Join(" ", CType(f, frmChoshoSeetei).DgvEx1.Rows.Cast(Of DataGridViewRow).Select(
                                                       Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value))))
                                                   f.Close()
                                               End Sub
            Dim again As New frmChoshoSeetei
            again.ShowDialog()
            Assert.Empty(s.Messages)
        End Using
        Assert.Equal({"1|一般会計|1|0|0|0", "2|特別会計|0|0|1|1"}, Rows("select * from 出力調書マスタ order by 項１"))
        ' The save writes one 処理履歴 entry with an empty 内容.
        Assert.Equal({"出力調書指定|"}, Rows("select 処理名, 内容 from 処理履歴"))
        Assert.Equal("1|一般会計|True|False|False|False 2|特別会計|False|False|True|True", shown)
    End Sub
End Class
