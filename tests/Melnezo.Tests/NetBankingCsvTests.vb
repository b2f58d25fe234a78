Imports System.Reflection
Imports System.Text

''' <summary>
''' The net banking transfer file and its reprint, CSV out/in, the admin menu's 収支 CSV exchange: behind the
''' licence, on a fresh database, in the fiscal year 令和6 (2024).
''' </summary>
Public Class NetBankingCsvTests
    Implements IDisposable

    ''' <summary>
    ''' Shift_JIS stores each half-width katakana in one byte, so the 120-byte record checks below
    ''' count the kana names as one byte per character.
    ''' </summary>
    Private Shared ReadOnly SJis As Encoding = Encoding.GetEncoding("shift_jis")
    ''' <summary>
    ''' Each test instance gets its own folder with a GUID name, so files from one test never show
    ''' up in another test's folder listing; Dispose deletes it with everything written into it.
    ''' </summary>
    Private ReadOnly m_Folder As String = Path.Combine(Path.GetTempPath(), "netcsv-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly m_Menu As New frmMainMenu

    Public Sub New()
        FreshDatabase()
        ' Shown first: its Load sets the year from today, and it loads when a screen it opened closes.
        m_Menu.Show()
        ' Called after Show so that the fixed day 2024/6/1 replaces the year that Load took from
        ' today, putting every test in fiscal year 2024 (令和6).
        m_Menu.subInit(New Date(2024, 6, 1))
        Directory.CreateDirectory(m_Folder)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        m_Menu.Close()
        ' Recursive delete, because the tests leave transfer and CSV files in the folder.
        Directory.Delete(m_Folder, True)
    End Sub

    ''' <summary>Answers Mono's FolderBrowserDialog form with the test's folder; False for any other form.</summary>
    Private Function PickFolder(f As Form) As Boolean
        ' The null-conditional makes a form without an "owner" field yield Nothing, and TypeOf
        ' Nothing IsNot FolderBrowserDialog is True, so such forms return False and go on to
        ' onForm.
        Dim owner = f.GetType().GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance)?.GetValue(f)
        If TypeOf owner IsNot FolderBrowserDialog Then Return False
        ' Writing the dialog's private selectedPath makes its SelectedPath read the test folder;
        ' setting DialogResult then closes the modal form as if OK had been pressed.
        GetType(FolderBrowserDialog).GetField("selectedPath", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(owner, m_Folder)
        f.DialogResult = DialogResult.OK
        Return True
    End Function

    ''' <summary>Hands each modal form a screen opens to onForm, the folder dialog answered with the test's folder.</summary>
    Private Function Answer(onForm As Action(Of Form)) As Dialogs
        ' The folder dialog is answered here and never reaches onForm, so the tests' handlers only
        ' deal with the screens themselves.
        Return New Dialogs(Sub(f)
                               If Not PickFolder(f) Then onForm(f)
                           End Sub)
    End Function

    ''' <summary>The paying account (基本情報 row 1), two payees with their bank columns, three expense rows.</summary>
    Private Sub AddTransferData()
        ' The first test's header record checks these values: itakuCD, irainin, bank and branch
        ' codes with their kana, and 普通 written as account type "1".
        Exec("insert into 基本情報 (SEQ, itakuCD, bankCD, bankName, bankKana, shitenCD, shitenName, shitenKana, kouzaType, kouzaNo, irainin) values (1, '1234567890', '0001', 'みずほ銀行', 'ﾐｽﾞﾎ', '100', '本店', 'ﾎﾝﾃﾝ', '普通', '1234567', 'ｶﾞｯｺｳﾎｳｼﾞﾝ ﾃｽﾄ')")
        ' 山田商店 (another bank) bears the fee; 鈴木文具 does not.
        Exec("insert into 支払先マスタ (支払先コード, 支払先, bankCD, bankName, bankKana, shitenCD, shitenName, shitenKana, kouzaType, kouzaNo, shiharaisakiName, Tesuuryofutan) values (1, '山田商店', '0005', '三菱UFJ銀行', 'ﾐﾂﾋﾞｼﾕｰｴﾌｼﾞｪｲ', '200', '渋谷支店', 'ｼﾌﾞﾔ', '当座', '7654321', 'ﾔﾏﾀﾞｼｮｳﾃﾝ', '先方')")
        Exec("insert into 支払先マスタ (支払先コード, 支払先, bankCD, bankName, bankKana, shitenCD, shitenName, shitenKana, kouzaType, kouzaNo, shiharaisakiName, Tesuuryofutan) values (2, '鈴木文具', '0001', 'みずほ銀行', 'ﾐｽﾞﾎ', '300', '新宿支店', 'ｼﾝｼﾞｭｸ', '普通', '1111111', 'ｽｽﾞｷﾌﾞﾝｸﾞ', '当方')")
        Dim seq = 0
        ' The loop counter serves as both SEQ and 伝番 (1 to 3); 山田商店 appears twice so that two fees
        ' of different sizes, 660 on 45,000 and 440 on 8,000, are checked.
        For Each r In {("山田商店", 45000), ("鈴木文具", 12000), ("山田商店", 8000)}
            seq += 1
            ' The ? placeholders are bound by position: 支払先, 支出額, SEQ, then 伝番.
            Exec("insert into 会計管理 (年度, 年月日, 会計名コード, 摘要, 支払先, 支出額, SEQ, 収支, 項, 目, 節, 年, 月, 日, 元号, 伝番, 西暦年度) values (6, #2024/06/10#, '100001', '消耗品', ?, ?, ?, '支出', '一般会計', '消耗品費', '', '6', '6', '10', '令和', ?, 2024)",
                 r.Item1, r.Item2, seq, seq)
        Next
    End Sub

    ''' <summary>Lists the year's expenses in 検索・修正 and presses F8 (ネットバンキング).</summary>
    Private Sub NetBankingFromSearch()
        Using search As New frmShusi修正検索
            search.Show()
            search.chk収支.Checked = True
            search.cmb収支.SelectedIndex = 2
            ' The list is filled first, and Button8 then opens the transfer screens, whose modal
            ' forms go to whatever Dialogs the caller has open.
            Handler(search, "Button12_Click")
            Handler(search, "Button8_Click")
        End Using
    End Sub

    ''' <summary>
    ''' Answers the transfer screens: 条件決定 on the settings; on データ作成, setUp, the date 2024/6/14 and 作成.
    ''' </summary>
    Private Function CreateTransferFile(Optional setUp As Action(Of frmNetBankingCreateData) = Nothing) As Dialogs
        Return Answer(
            Sub(f)
                ' Select Case True runs the first Case whose condition is True; any other modal
                ' form is closed so the screen does not wait on it.
                Select Case True
                    Case TypeOf f Is frmNetBankingSetting, TypeOf f Is frmNetBankingPrnSetting
                        Handler(f, "CmdKettei_Click")
                    Case TypeOf f Is frmNetBankingCreateData
                        Dim c = DirectCast(f, frmNetBankingCreateData)
                        ' setUp runs before the date is set and 作成 is pressed, so a test can
                        ' change the account mode and the account list first.
                        setUp?.Invoke(c)
                        ' This date supplies both "0614" in the header record and the file name
                        ' 2024年6月14日代表口座.txt.
                        c.DateTimePicker1.Value = New Date(2024, 6, 14)
                        Handler(f, "Button12_Click")
                    Case Else
                        f.Close()
                End Select
            End Sub)
    End Function

    <Fact>
    Public Sub NetBankingWritesTheTransferFileForTwoPayeesAndRecords振込データ()
        AddTransferData()
        Using boxes = CreateTransferFile()
            NetBankingFromSearch()
            Assert.StartsWith("振込データを出力しました。" & vbCrLf & "2024年6月14日代表口座.txt", boxes.Messages.Last())
        End Using

        ' One record a line, 120 bytes each; the search lists the newest row first.
        Dim lines = File.ReadAllLines(Path.Combine(m_Folder, "2024年6月14日代表口座.txt"), SJis)
        Assert.All(lines, Sub(l) Assert.Equal(120, SJis.GetByteCount(l)))
        ' Header fields: 4 + 10 + 40 + 4 + 4 + 15 + 3 + 15 + 1 + 7 + 17 = 120 bytes.
        Assert.Equal("1210" & "1234567890" & "ｶﾞｯｺｳﾎｳｼﾞﾝ ﾃｽﾄ".PadRight(40) & "0614" & "0001" & "ﾐｽﾞﾎ".PadRight(15) & "100" & "ﾎﾝﾃﾝ".PadRight(15) & "1" & "1234567" & Space(17), lines(0))
        Assert.Equal("2" & "0005" & "ﾐﾂﾋﾞｼﾕｰｴﾌｼﾞｪｲ".PadRight(15) & "200" & "ｼﾌﾞﾔ".PadRight(15) & Space(4) & "2" & "7654321" & "ﾔﾏﾀﾞｼｮｳﾃﾝ".PadRight(30) & "0000007560" & "1" & "0000000000" & Space(10) & "7" & Space(8), lines(1))
        ' 鈴木文具 pays no fee, so 12,000 goes out in full; 山田商店's 45,000 less 660 gives 44,340.
        Assert.Equal({"0000012000", "0000044340"}, {lines(2).Substring(80, 10), lines(3).Substring(80, 10)})
        ' The trailer counts the records and totals the amounts they carry: 7,560 + 12,000 + 44,340.
        Assert.Equal("8" & "000003" & "000000063900" & Space(101), lines(4))
        Assert.Equal("9" & Space(119), lines(5))
        Assert.Equal(6, lines.Length)

        ' 振込データ SEQ follows the order of the search list, so SEQ 1 is the 8,000 row that was
        ' entered last.
        Dim rows = Sql("select SEQ, shiharaisaki, sisyutsugaku, Tesuuryou, furikomiKingaku, Furikomiyoteibi, GSEQ, kouzaKbn, FrombankCD, TokouzaNo from 振込データ order by SEQ").Rows
        Assert.Equal({"1,山田商店,8000,440,7560,2024/06/14 0:00:00,1,代表口座,0001,7654321",
                      "2,鈴木文具,12000,0,12000,2024/06/14 0:00:00,1,代表口座,0001,1111111",
                      "3,山田商店,45000,660,44340,2024/06/14 0:00:00,1,代表口座,0001,7654321"},
                     rows.Cast(Of DataRow).Select(Function(r) String.Join(",", r.ItemArray)))
    End Sub

    <Fact>
    Public Sub NetBankingPerAccountWritesNoFileForAnAccountWithoutRows()
        AddTransferData()
        ' One file per account; 特別会計 has none of the rows.
        Using boxes = CreateTransferFile(Sub(c)
                                             ' Account mode 2 writes one file per listed account;
                                             ' all three expenses belong to 一般会計, so 特別会計 produces
                                             ' the "no data" message and no file.
                                             c.MotoKouza = 2
                                             c.KaikeiList = {"一般会計", "特別会計"}
                                         End Sub)
            NetBankingFromSearch()
            Assert.Contains("出力するデータはありません", boxes.Messages)
        End Using
        Assert.Equal({"2024年6月14日一般会計.txt"}, Directory.GetFiles(m_Folder).Select(Function(p) Path.GetFileName(p)))
        ' The rows of 一般会計 are still recorded, even though one account in the list had nothing to
        ' write.
        Assert.Equal(3, Sql("select * from 振込データ").Rows.Count)
    End Sub

    <Fact>
    Public Sub NetBankingChecksThePayeesAndTakesAFeeTypedIntoTheGrid()
        AddTransferData()
        Exec("update 支払先マスタ set kouzaNo=NULL where 支払先コード=2")
        Dim transfers As DataTable = Nothing, cleared As (Decimal, Decimal)
        Using boxes = Answer(
            Sub(f)
                If TypeOf f Is frmNetBankingSetting Then
                    Handler(f, "CmdKettei_Click")
                    Exec("update 支払先マスタ set kouzaNo='1111111' where 支払先コード=2")
                    Handler(f, "CmdKettei_Click")
                ElseIf TypeOf f Is frmNetBankingCreateData Then
                    Dim c = DirectCast(f, frmNetBankingCreateData)
                    ' The table is kept so that its fee and amount can be read after the form has
                    ' closed.
                    transfers = c.wTable
                    ' The fee of 山田商店 8,000 (440) is cleared. Mono cannot store an empty cell in a currency
                    ' column, so CellValidated is raised as Windows raises it after storing it.
                    c.DgvEx1.CurrentCell = c.DgvEx1(4, 0)
                    c.DgvEx1.BeginEdit(True)
                    c.DgvEx1.EditingControl.Text = ""
                    c.GetType().GetMethod("DgvEx1_CellValidated", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {c.DgvEx1, New DataGridViewCellEventArgs(4, 0)})
                    ' Discards the editor's empty text once the handler has reset the fee, leaving
                    ' (0, 8000) in the row.
                    c.DgvEx1.CancelEdit()
                    cleared = (CDec(transfers.Rows(0)("Tesuuryou")), CDec(transfers.Rows(0)("furikomiKingaku")))
                    ' A fee of 220 is accepted (8,000 − 220 = 7,780); 9,000 is larger than 8,000
                    ' and is refused, so 220 stays.
                    For Each typed In {"220", "9000"}
                        ' Typed into the fee cell of 山田商店 8,000, then the cell is left.
                        c.DgvEx1.CurrentCell = c.DgvEx1(4, 0)
                        c.DgvEx1.BeginEdit(True)
                        c.DgvEx1.EditingControl.Text = typed
                        c.DgvEx1.EndEdit()
                    Next
                    c.DgvEx1.CancelEdit()
                    ' A bulk fee of 8,000 on the checked 山田商店 8,000 is refused as a typed one is.
                    transfers.Rows(0)("selectChk") = True
                    ' A fee equal to the 8,000 expense is refused with the same message as the
                    ' typed 9,000.
                    c.txtTesuuryou.Text = "8000"
                    Handler(f, "CmdIkkatsu_Click")
                    f.Close()
                Else
                    f.Close()
                End If
            End Sub)
            NetBankingFromSearch()
            Assert.Equal({"鈴木文具" & Environment.NewLine & "の口座情報に不足情報があります。" & Environment.NewLine & "不足情報を登録後に行って下さい。",
                          "支出額より大きい手数料は入力できません。", "支出額より大きい手数料は入力できません。"}, boxes.Messages)
        End Using
        Assert.Equal((0D, 8000D), cleared)
        Assert.Equal((220D, 7780D), (CDec(transfers.Rows(0)("Tesuuryou")), CDec(transfers.Rows(0)("furikomiKingaku"))))
        Assert.Empty(Sql("select * from 振込データ").Rows)
    End Sub

    <Fact>
    Public Sub ReprintTakes振込データOfTheDayAndAccount()
        ' The times of day differ, yet the 14th's two 代表口座 rows are both reprinted, so rows are
        ' matched on the day rather than on the exact time.
        For Each r In {(1, "一般会計", "鈴木文具", New Date(2024, 6, 14, 9, 30, 0), 1, "代表口座"),
                       (2, "一般会計", "山田商店", New Date(2024, 6, 14, 9, 30, 0), 1, "代表口座"),
                       (3, "特別会計", "山田商店", New Date(2024, 6, 14, 10, 0, 0), 2, "会計毎口座"),
                       (4, "一般会計", "佐藤印刷", New Date(2024, 6, 15, 9, 0, 0), 3, "代表口座")}
            Exec("insert into 振込データ (SEQ, kou, shiharaisaki, sisyutsugaku, Tesuuryou, furikomiKingaku, Furikomiyoteibi, GSEQ, kouzaKbn) values (?, ?, ?, 5000, 0, 5000, ?, ?, ?)",
                 r.Item1, r.Item2, r.Item3, r.Item4, r.Item5, r.Item6)
        Next
        Exec("insert into 同一通帳管理 (項１, 項, 同一通帳管理, 年度) values ('2', '特別会計', 'する', 2024)")
        Dim accounts As String() = Nothing, printed As New List(Of String)
        Using boxes = Answer(
            Sub(f)
                ' Both statements after Then fall under the If: any form other than the reprint
                ' screen is closed and skipped.
                If TypeOf f IsNot frmPrnNetBanking Then f.Close() : Return
                Dim p = DirectCast(f, frmPrnNetBanking)
                accounts = p.CmbKouza.Items.Cast(Of String).ToArray()
                ' Sorting by payee puts 山田商店 ahead of 鈴木文具, although 鈴木文具 has the lower SEQ.
                p.rdofurikomisakijyun.Checked = True
                For Each day In {New Date(2024, 6, 14), New Date(2024, 6, 16)}
                    p.DateTimePicker1.Value = day
                    Handler(f, "CmdKettei_Click")
                    ' The private wTable holds the rows that 条件決定 selected for printing.
                    Dim t As DataTable = f.GetType().GetField("wTable", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
                    printed.Add(String.Join(",", t.Rows.Cast(Of DataRow).Select(Function(r) r("shiharaisaki"))))
                Next
                f.Close()
            End Sub)
            Handler(m_Menu, "Button9_Click")
            ' The 16th has no rows, which produces the one message; the 14th produces none.
            Assert.Equal({"振込データがありません。"}, boxes.Messages)
        End Using
        Assert.Equal({"代表口座", "特別会計"}, accounts)
        ' 代表口座 on the 14th, by payee (not 特別会計's, nor the 15th's); the 16th has none.
        Assert.Equal({"山田商店,鈴木文具", ""}, printed)
    End Sub

    ''' <summary>Two accounts of the year (会計科目マスタ, 同一通帳管理) and three 収支 rows, one 摘要 with a comma.</summary>
    Private Sub AddLedger()
        ' Values go in by column position across the whole table.
        Exec("insert into 会計科目マスタ values (4, '100001', '一般会計', '一般会計', '消耗品費', '', '支出', 'しない', '', '1', 2024)")
        Exec("insert into 会計科目マスタ values (4, '100002', '一般会計', '一般会計', '雑収入', '', '収入', 'しない', '', '1', 2024)")
        Exec("insert into 会計科目マスタ values (4, '200001', '特別会計', '特別会計', '旅費', '', '支出', 'しない', '', '2', 2024)")
        Exec("insert into 同一通帳管理 (項１, 項, 同一通帳管理, 年度) values ('1', '一般会計', 'しない', 2024)")
        Exec("insert into 同一通帳管理 (項１, 項, 同一通帳管理, 年度) values ('2', '特別会計', 'しない', 2024)")
        ' Tuple order: SEQ, code, month/day, 摘要, 支払先, income, expense, 収支, 項, 目; row 2's 摘要
        ' contains a comma.
        For Each r In {(1, "100002", "5/1", "会費", "", 30000, 0, "収入", "一般会計", "雑収入"),
                       (2, "100001", "5/10", "文具,コピー用紙", "山田商店", 0, 4500, "支出", "一般会計", "消耗品費"),
                       (3, "200001", "6/2", "出張", "鈴木交通", 0, 12000, "支出", "特別会計", "旅費")}
            ' The date is spliced into the SQL as #2024/M/D#, and the same "5/10" is split into 月
            ' and 日; SEQ is used again for 伝番, and 摘要2 becomes 内訳 followed by the SEQ.
            Exec("insert into 会計管理 values (6, #2024/" & r.Item3 & "#, ?, 1, ?, ?, 0, ?, ?, 0, 0, 0, 0, '', 0, 0, ?, 0, ?, ?, ?, '', '6', ?, ?, '令和', ?, 2024, ?)",
                 r.Item2, r.Item4, r.Item5, r.Item6, r.Item7, r.Item1, r.Item8, r.Item9, r.Item10, r.Item3.Split("/"c)(0), r.Item3.Split("/"c)(1), r.Item1, "内訳" & r.Item1)
        Next
    End Sub

    Private Function Ledger() As String()
        ' Each row is joined with commas in SEQ order, so a ledger's contents before and after a
        ' round trip compare as plain strings.
        Return Sql("select SEQ, 年月日, 会計名コード, 摘要, 支払先, 収入額, 支出額, 項, 目, 日, 伝番, 摘要2 from 会計管理 order by SEQ").Rows.
            Cast(Of DataRow).Select(Function(r) String.Join(",", r.ItemArray)).ToArray()
    End Function

    <Fact>
    Public Sub CsvOutWritesTheMasterAndLedgerThatCsvInReadsBack()
        AddLedger()
        Dim master = Sql("select * from 会計科目マスタ order by 会計名コード").Rows.Cast(Of DataRow).Select(Function(r) String.Join(",", r.ItemArray)).ToArray()
        Using boxes = Answer(
            Sub(f)
                If TypeOf f Is frmCsvOutIn Then
                    Handler(f, "Cmd_csv_out_Click")
                ElseIf TypeOf f Is frmCsvOut Then
                    Dim o = DirectCast(f, frmCsvOut)
                    ' The first press writes 会計科目マスタ.csv; with rdo02 checked, the second press
                    ' writes 会計管理.csv, matching the order of the two messages.
                    Handler(f, "Button1_Click")
                    o.rdo02.Checked = True
                    Handler(f, "Button1_Click")
                    f.Close()
                Else
                    f.Close()
                End If
            End Sub)
            Handler(m_Menu, "Button10_Click")
            Assert.Equal({"出力しました。(会計科目マスタ.csv)。エクセルで開けます。", "出力しました。(会計管理.csv)。エクセルで開けます。"}, boxes.Messages)
        End Using
        Dim csv = File.ReadAllLines(Path.Combine(m_Folder, "会計管理.csv"), SJis)
        ' One header line plus three rows, so csv(2) is the row with SEQ 2.
        Assert.Equal(4, csv.Length)
        ' The comma in 摘要 is written out as a period, and every column follows in table order.
        Assert.Equal("6,2024/05/10 0:00:00,100001,1,文具.コピー用紙,山田商店,0,0,4500,0,0,0,0,,0,0,2,0,支出,一般会計,消耗品費,,6,5,10,令和,2,2024,内訳2", csv(2))
        Assert.Equal(4, File.ReadAllLines(Path.Combine(m_Folder, "会計科目マスタ.csv"), SJis).Length)

        ' The import reads the period back, so the expected ledger carries the period as well.
        Dim expected = Ledger().Select(Function(l) l.Replace("文具,コピー用紙", "文具.コピー用紙")).ToArray()
        Using boxes = Answer(
            Sub(f)
                If TypeOf f Is frmCsvOutIn Then
                    Handler(f, "Cmd_CSV_Input_Click")
                ElseIf TypeOf f Is frmCsvIn Then
                    Dim i = DirectCast(f, frmCsvIn)
                    i.TxFilePath.Text = m_Folder
                    Handler(f, "Button1_Click")
                    ' Refused while the year holds the accounts; 削除 takes both out with their rows.
                    Handler(f, "Button4_Click")
                    For Each account In {"一般会計", "特別会計"}
                        i.DgvEx1.CurrentCell = i.DgvEx1(0, 0)
                        Handler(f, "Button3_Click")
                    Next
                    Assert.Empty(Ledger())
                    Handler(f, "Button4_Click")
                    f.Close()
                Else
                    f.Close()
                End If
            End Sub)
            Handler(m_Menu, "Button10_Click")
            Assert.Equal("対象データに既に会計マスタに存在するコードのデータが含まれています。" & vbLf & "取込できません。", boxes.Messages(0))
            Assert.StartsWith("取込処理が終了しました。", boxes.Messages.Last())
        End Using
        Assert.Equal(master, Sql("select * from 会計科目マスタ order by 会計名コード").Rows.Cast(Of DataRow).Select(Function(r) String.Join(",", r.ItemArray)))
        Assert.Equal(expected, Ledger())
    End Sub

    <Fact>
    Public Sub CsvioWritesThe支出OfTheMonthsAndReadsThemIntoAnotherDatabase()
        AddLedger()
        ' Runs 収支データ出力 from the administration menu once: folder picked, inputs set, 実行, 終了.
        Dim run = Function(setup As Action(Of frmCSVIO)) As List(Of String)
                      ' A new administration menu is created for every run and disposed with it;
                      ' the function returns the messages collected during the run.
                      Using admin As New TLfrmMenu, boxes = Answer(
                          Sub(f)
                              If TypeOf f IsNot frmCSVIO Then f.Close() : Return
                              ' btnSel opens the folder dialog, which PickFolder answers, before
                              ' the inputs are set and 実行 and 終了 are pressed.
                              Handler(f, "btnSel_Click")
                              setup(DirectCast(f, frmCSVIO))
                              Handler(f, "Button1_Click")
                              Handler(f, "Button2_Click")
                          End Sub)
                          Handler(admin, "Button14_Click")
                          Return boxes.Messages
                      End Using
                  End Function
        ' An end month of 13 and an empty end month are both rejected as bad dates; only 4 to 6
        ' writes files.
        For Each months In {("4", "13"), ("4", ""), ("4", "6")}
            Dim messages = run(Sub(c)
                                   c.Rdo04Sishutu.Checked = True
                                   c.txt年sta.Text = "6"
                                   c.txt月sta.Text = months.Item1
                                   c.txt月end.Text = months.Item2
                               End Sub)
            ' 2 件 in each file: the two 支出 rows (SEQ 2 and 3) and their two codes.
            Assert.Equal(If(months.Item2 <> "6", "日付が正しくありません",
                            "CSVデータを出力しました。" & vbCrLf & vbCrLf & "収支区分： 支出" & vbCrLf & "「会計管理MstrIO.csv」　2件" & vbCrLf & "「会計管理IO.csv」　　　2件"), messages.Single())
        Next
        ' Only the two files exist, so the rejected runs wrote nothing.
        Assert.Equal({"会計管理IO.csv", "会計管理MstrIO.csv"}, Directory.GetFiles(m_Folder).Select(Function(p) Path.GetFileName(p)).OrderBy(Function(n) n))

        ' The income row is dropped and the SEQ column removed, because the import numbers rows
        ' afresh.
        Dim expected = Ledger().Skip(1).Select(Function(l) l.Substring(l.IndexOf(","c))).ToArray()
        FreshDatabase()
        ' subInit is called again so that the fresh database is worked in year 2024.
        m_Menu.subInit(New Date(2024, 6, 1))
        Assert.Equal("CSVデータを取込しました。" & vbCrLf & vbCrLf & "「会計管理MstrIO.csv」　2件" & vbCrLf & "「会計管理IO.csv」　　　2件",
                     run(Sub(c) c.Rdo02in.Checked = True).Single())
        Assert.Equal({"100001", "200001"}, Sql("select 会計名コード from 会計科目マスタ order by 会計名コード").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString))
        ' New SEQ from 1; the comma in 摘要 comes back.
        Assert.Equal({"1", "2"}, Ledger().Select(Function(l) l.Split(","c)(0)))
        ' Apart from the renumbered SEQ, the rows come back unchanged, including the comma in 摘要.
        Assert.Equal(expected, Ledger().Select(Function(l) l.Substring(l.IndexOf(","c))))
    End Sub
End Class
