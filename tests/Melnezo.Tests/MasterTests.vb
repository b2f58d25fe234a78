Imports System.Reflection

''' <summary>
''' The masters behind the main menu: 決裁者, 会計名, 摘要, 銀行・支店,
''' 基本情報, and the carry-over of the 会計名 masters into a later year.
''' </summary>
Public Class MasterTests

    ''' <summary>Where the program is after the login and the menu, in fiscal year 2024.</summary>
    Private Shared Sub Start()
        FreshDatabase()
        Dim m As New frmMainMenu
        m.subInit(New Date(2024, 6, 1))
    End Sub

    ''' <summary>Shows a screen as the menu does (its Load runs).</summary>
    Private Shared Function Open(Of T As {Form, New})() As T
        Dim f As New T
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>Presses a function key on a screen (its KeyDown handler; the screens preview keys).</summary>
    Private Shared Sub Press(f As Form, k As Keys)
        Handler(f, f.Name & "_KeyDown", New KeyEventArgs(k))
        Application.DoEvents()
    End Sub

    ''' <summary>Types into a grid cell as a user does: enters the cell, edits it, and leaves it.</summary>
    Private Shared Sub Type(g As DataGridView, row As Integer, col As String, text As String)
        g.Focus()
        g.CurrentCell = g(col, row)
        g.BeginEdit(True)
        If TypeOf g.EditingControl Is ComboBox Then
            CType(g.EditingControl, ComboBox).SelectedItem = text
        Else
            g.EditingControl.Text = text
        End If
        g.NotifyCurrentCellDirty(True)
        g.EndEdit()
        Application.DoEvents()
    End Sub

    ''' <summary>The seven 区分 rows of 書式決裁者マスタ are saved with F12 and shown again.</summary>
    <Fact>
    Public Sub Kessaisha_SavesTheSignersOfEachForm()
        Start()
        Dim f = Open(Of frmKessaisha)()
        f.txt収入1.Text = "校長" : f.txt収入7.Text = "係"
        f.txt支出2.Text = "教頭" : f.txt戻出3.Text = "事務長" : f.txt戻入4.Text = "主任"
        f.txt収入裁決1.Text = "校長" : f.txt支出裁決3.Text = "担当" : f.txt資金前渡6.Text = "出納"
        Using New Dialogs()
            Press(f, Keys.F12)
        End Using
        Assert.Equal({"1|校長||||||係", "2||教頭|||||", "3|||事務長||||", "4||||主任|||",
                      "5|校長||||||", "6|||担当||||", "7||||||出納|"}, Rows("select * from 書式決裁者マスタ order by 区分"))
        Assert.Equal({"決裁者登録"}, Rows("select 処理名 from 処理履歴"))
        Dim g = Open(Of frmKessaisha)()
        Assert.Equal("事務長", g.txt戻出3.Text)
        Assert.Equal("出納", g.txt資金前渡6.Text)
        g.Close()
    End Sub

    ''' <summary>The year change copies the latest year's 会計科目マスタ and 同一通帳管理 rows into the new year, once.</summary>
    <Fact>
    Public Sub CarryOver_CopiesTheAccountsIntoTheNewYear()
        Start()
        Exec("insert into 会計科目マスタ values(4,'1101','','一般会計','教育費','消耗品','支出','','','1',2024)")
        Exec("insert into 会計科目マスタ values(4,'2101','','PTA会計','会費','会費','収入','','メモ','2',2024)")
        Exec("insert into 同一通帳管理 (項１,項,同一通帳管理,年度,bankCD,kouzaNo) values('1','一般会計','同一通帳１',2024,'0005','0012345')")
        sub会計名マスタ繰越(1)
        sub会計名マスタ繰越(1)
        Assert.Equal({"1101|一般会計|教育費|消耗品|支出|1", "2101|PTA会計|会費|会費|収入|2"},
                     Rows("select 会計名コード,項,目,節,収支,項１ from 会計科目マスタ where 年度=2025 order by 会計名コード"))
        Assert.Equal({"メモ"}, Rows("select 備考 from 会計科目マスタ where 年度=2025 and 会計名コード='2101'"))
        Assert.Equal({"1|一般会計|同一通帳１|0005|0012345"},
                     Rows("select 項１,項,同一通帳管理,bankCD,kouzaNo from 同一通帳管理 where 年度=2025"))
    End Sub

    ''' <summary>A button of a form, found by name.</summary>
    ''' <summary>
    ''' 会計名: 項/目/節 rows typed in the grid are saved with F12, which renames them in 会計管理 and writes
    ''' 同一通帳管理 from frmKaikeiM2; a ticked row is removed with F9 and gone after the next F12.
    ''' </summary>
    <Fact>
    Public Sub KaikeiM_SavesTheAccountsAndTheirBankBooks()
        Start()
        Exec("insert into 会計管理 (SEQ,会計名コード,西暦年度,項,目,節) values(1,'1101',2024,'旧','旧','旧')")
        Dim onForm = Sub(x As Form)
                         Dim k = CType(x, frmKaikeiM2)
                         Type(k.DgvEx1, 0, "g同一", "同一通帳１")
                         k.Close()
                     End Sub
        Dim f = Open(Of frmKaikeiM)()
        Dim g = f.DgvEx1
        Using d As New Dialogs(onForm)
            Type(g, 0, "gコード", "1101") : Type(g, 0, "g項", "一般会計") : Type(g, 0, "g目", "教育費") : Type(g, 0, "g節", "消耗品") : Type(g, 0, "g収支", "支出")
            Type(g, 1, "gコード", "1102") : Type(g, 1, "g項", "一般会計") : Type(g, 1, "g目", "教育費") : Type(g, 1, "g節", "備品") : Type(g, 1, "g収支", "支出")
            Type(g, 2, "gコード", "2101") : Type(g, 2, "g項", "PTA会計") : Type(g, 2, "g目", "会費") : Type(g, 2, "g節", "会費")
            Type(g, 1, "gコード", "11a")
            Type(g, 1, "gコード", "1101")
            Type(g, 1, "gコード", "1102")
            Press(f, Keys.F12)
            Assert.Equal({"６ケタ以内の数字を指定してください(0)", "登録済のコードです。別のコードを入力してください。"}, d.Messages)
        End Using
        Assert.Equal({"1101|一般会計|教育費|消耗品|支出|1", "1102|一般会計|教育費|備品|支出|1", "2101|PTA会計|会費|会費|収入|2"},
                     Rows("select 会計名コード,項,目,節,収支,項１ from 会計科目マスタ where 年度=2024 order by 会計名コード"))
        Assert.Equal({"1|一般会計|同一通帳１", "2|PTA会計|しない"}, Rows("select 項１,項,同一通帳管理 from 同一通帳管理 where 年度=2024 order by 項１"))
        Assert.Equal({"一般会計|教育費|消耗品"}, Rows("select 項,目,節 from 会計管理"))

        f = Open(Of frmKaikeiM)()
        Using d As New Dialogs(Sub(x) x.Close())
            f.DgvEx1(6, 1).Value = True
            Press(f, Keys.F9)
            Press(f, Keys.F12)
        End Using
        Assert.Equal({"1101", "2101"}, Rows("select 会計名コード from 会計科目マスタ order by 会計名コード"))
        Assert.Equal({"1|同一通帳１", "2|しない"}, Rows("select 項１,同一通帳管理 from 同一通帳管理 order by 項１"))
    End Sub

    ''' <summary>
    ''' 会計名: a row is checked when the user leaves it: one without 目 stops the move, one repeating another
    ''' row's 項/目/節 stops F12 before anything is saved, and a code in use is refused in the new row too.
    ''' </summary>
    <Fact>
    Public Sub KaikeiM_RefusesAnIncompleteOrRepeatedRowBeforeSaving()
        Start()
        Dim f = Open(Of frmKaikeiM)()
        Dim g = f.DgvEx1
        Using d As New Dialogs(Sub(x) x.Close())
            Type(g, 0, "gコード", "1101") : Type(g, 0, "g項", "一般会計") : Type(g, 0, "g目", "教育費") : Type(g, 0, "g節", "消耗品")
            Type(g, 1, "gコード", "1101")
            Type(g, 1, "gコード", "1102") : Type(g, 1, "g項", "一般会計")
            g.CurrentCell = g("gコード", 0)
            Assert.Equal(1, g.CurrentCellAddress.Y)
            Type(g, 1, "g目", "教育費") : Type(g, 1, "g節", "消耗品")
            Press(f, Keys.F12)
            Assert.Empty(Rows("select * from 会計科目マスタ"))
            Type(g, 1, "g節", "備品")
            Press(f, Keys.F12)
            Assert.Equal({"登録済のコードです。別のコードを入力してください。", "科目名(目)を入力して下さい。 コード(1102)", "登録済の費目です。 コード(1101)"}, d.Messages)
        End Using
        Assert.Equal({"1101|消耗品", "1102|備品"}, Rows("select 会計名コード,節 from 会計科目マスタ order by 会計名コード"))
    End Sub

    ''' <summary>
    ''' 会計名登録 (also on the admin menu): the bank and branch of an account are picked in
    ''' frmSelectBank or typed, a code in use or a non-numeric number is refused, and F12 saves the accounts
    ''' and renames the 項 in 会計科目マスタ.
    ''' </summary>
    <Fact>
    Public Sub KaikeiMeiM_GivesEachAccountItsBankAccount()
        Start()
        SeedBanks()
        Exec("insert into 同一通帳管理 (項１,項,同一通帳管理,年度) values('1','一般会計','しない',2024)")
        Exec("insert into 同一通帳管理 (項１,項,同一通帳管理,年度) values('2','PTA会計','しない',2024)")
        Exec("insert into 会計科目マスタ values(4,'1101','','一般会計','教育費','消耗品','支出','','','1',2024)")
        Dim f = Open(Of frmKaikeiMeiM)()
        Dim g = f.DgvEx1
        Using d As New Dialogs(Sub(x) Pick(x, If(CType(x, frmSelectBank).Kubun = 1, 0, 1)))
            g.CurrentCell = g("g項", 0)
            Press(f, Keys.F7)
            Press(f, Keys.F8)
            Type(g, 0, "g項", "一般会計Ａ")
            Type(g, 1, "gコード", "1")
            Type(g, 1, "gコード", "2")
            Type(g, 1, "kouzaNo", "12a")
            Type(g, 1, "kouzaNo", "")
            ' typed codes are padded, and the bank and branch looked up
            Type(g, 1, "itakuCD", "123") : Type(g, 1, "bankCD", "5") : Type(g, 1, "shitenCD", "1")
            Press(f, Keys.F12)
            Assert.Equal({"登録済のコードです。別のコードを入力してください。", "番号は数字のみ入力可能です。"}, d.Messages)
        End Using
        Assert.Equal({"1|一般会計Ａ||0005|三菱銀行|ﾐﾂﾋﾞｼ|012|駅前|ｴｷﾏｴ", "2|PTA会計|0000000123|0005|三菱銀行|ﾐﾂﾋﾞｼ|001|本店|ﾎﾝﾃﾝ"},
                     Rows("select 項１,項,itakuCD,bankCD,bankName,bankKana,shitenCD,shitenName,shitenKana from 同一通帳管理 order by 項１"))
        Assert.Equal({"一般会計Ａ"}, Rows("select 項 from 会計科目マスタ"))
    End Sub

    <Fact>
    Public Sub KaikeiMeiM_RefusesTheOnlyRowWithoutAName()
        Start()
        Dim f = Open(Of frmKaikeiMeiM)()
        Using d As New Dialogs()
            Type(f.DgvEx1, 0, "gコード", "1")
            Press(f, Keys.F12)
            Assert.Equal({"会計名(項)を入力して下さい。 コード(1)"}, d.Messages)
        End Using
        Assert.Empty(Rows("select 項１ from 同一通帳管理"))
    End Sub

    ''' <summary>
    ''' 銀行・支店名登録: 銀行マスタ rows are saved with F12 (a non-numeric code refused); the CSV written by CSV管理 reads
    ''' back through csv_read, and an edited copy merges into the grid (one updated, one new) and is saved.
    ''' </summary>
    <Fact>
    Public Sub BankM_SavesBanksAndReadsItsOwnCsvBack()
        Start()
        Dim f = Open(Of frmBankM)()
        Using d As New Dialogs()
            ' Typed into the grid's new row, cell by cell.
            For Each line In {"0005,三菱銀行,ﾐﾂﾋﾞｼ,001,本店,ﾎﾝﾃﾝ", "0005,三菱銀行,ﾐﾂﾋﾞｼ,012,駅前,ｴｷﾏｴ", "9900,ゆうちょ銀行,ﾕｳﾁﾖ,018,〇一八"}
                Dim row = f.DgvEx1.NewRowIndex
                Dim values = line.Split(","c)
                For c = 0 To values.Length - 1
                    Type(f.DgvEx1, row, f.DgvEx1.Columns(c).Name, values(c))
                Next
            Next
            Type(f.DgvEx1, 0, "bankCD", "12a")
            Type(f.DgvEx1, 0, "bankCD", "0005")
            Type(f.DgvEx1, 1, "shitenKana", "えきまえ")
            Type(f.DgvEx1, 1, "shitenKana", "ｴｷﾏｴ")
            Press(f, Keys.F12)
            Assert.Equal({"番号は数字のみ入力可能です。", "半角ｶﾀｶﾅのみ入力可能です。"}, d.Messages)
        End Using
        Assert.Equal({"1|0005|本店", "2|0005|駅前", "3|9900|〇一八"}, Rows("select SEQ,bankCD,shitenName from 銀行マスタ order by SEQ"))

        Dim csv = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory), "銀行登録.csv")
        Dim sjis = Text.Encoding.GetEncoding(932)
        Dim export = True
        Dim work As Action(Of Form) =
            Sub(x)
                If TypeOf x Is frmBankCSV Then
                    If export Then Btn(x, "Cmd_csv_out").PerformClick()
                    Btn(x, "Cmd_CSV_Input").PerformClick()
                ElseIf TypeOf x Is csv_read Then
                    Btn(x, "button1").PerformClick()
                    Btn(x, "btAddAll").PerformClick()
                    Btn(x, "bt_reg").PerformClick()
                ElseIf TypeOf x Is csv_dataview Then
                    Btn(x, "Cmd_Reg").PerformClick()
                Else
                    ' The file dialog: the CSV just written, edited as a user would in a spreadsheet.
                    If export Then File.WriteAllText(csv, File.ReadAllText(csv, sjis).Replace("駅前", "駅前通") & vbCrLf & "138,ゆうちょ銀行,ﾕｳﾁﾖ,19,〇一九,ｾﾞﾛｲﾁｷﾕｳ", sjis)
                    x.Controls.OfType(Of ComboBox)().First(Function(c) c.Text = "*.csv").Text = csv
                    x.Controls.OfType(Of Button)().First(Function(c) c.Text = "Open").PerformClick()
                End If
            End Sub
        f = Open(Of frmBankM)()
        Using d As New Dialogs(work)
            Press(f, Keys.F5)
            Press(f, Keys.F12)
            Assert.Contains("新規：1件" & vbCrLf & "更新：3件", d.Messages.Last())
        End Using
        Assert.Equal({"1|0005|三菱銀行|ﾐﾂﾋﾞｼ|001|本店|ﾎﾝﾃﾝ", "2|0005|三菱銀行|ﾐﾂﾋﾞｼ|012|駅前通|ｴｷﾏｴ", "3|9900|ゆうちょ銀行|ﾕｳﾁﾖ|018|〇一八|",
                      "4|0138|ゆうちょ銀行|ﾕｳﾁﾖ|019|〇一九|ｾﾞﾛｲﾁｷﾕｳ"}, Rows("select * from 銀行マスタ order by SEQ"))

        ' A row deleted (F3) before the same file is read again is out of the merge: the file's row for it comes back as new.
        export = False
        f = Open(Of frmBankM)()
        Using d As New Dialogs(work)
            f.DgvEx1.Rows(0).Selected = True
            Press(f, Keys.F3)
            Press(f, Keys.F5)
            Press(f, Keys.F12)
            Assert.Contains("新規：1件" & vbCrLf & "更新：3件", d.Messages.Last())
        End Using
        Assert.Equal({"2|012", "3|018", "4|019", "5|001"}, Rows("select SEQ,shitenCD from 銀行マスタ order by SEQ"))

        ' The CSV written after a delete (F3) leaves the deleted row out.
        f = Open(Of frmBankM)()
        Using d As New Dialogs(Sub(x)
                                   Btn(x, "Cmd_csv_out").PerformClick()
                                   x.Close()
                               End Sub)
            f.DgvEx1.Rows(0).Selected = True
            Press(f, Keys.F3)
            Press(f, Keys.F5)
            Assert.Contains("出力しました", d.Messages.Last())
        End Using
        Assert.DoesNotContain("本店", File.ReadAllText(csv, sjis))
    End Sub

    ''' <summary>The import's checks: each bad field is listed by row, codes are zero-padded, and blank kana passes as in the grid.</summary>
    <Fact>
    Public Sub BankCsv_ChecksAndPadsTheImportedRows()
        Start()
        Dim bank = Sql("select * from 銀行マスタ")
        Dim f As New frmBankCSV With {.wTable = bank}
        f.Show()
        Dim read = bank.Clone()
        read.Columns.Remove("SEQ")
        read.Rows.Add("5", "三菱銀行", "ﾐﾂﾋﾞｼ", "1", "本店", "")
        read.Rows.Add("12a", "ｘ", "みつびし", "12345", "ｙ", "ABC")
        read.Rows.Add("", "", "", "", "", "")
        Dim ret = f.GetType().GetMethod("CsvInportChk", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {read})
        Assert.False(ret.result)
        Assert.Equal({"2行目の金融機関番号が数値ではありません", "2行目の金融機関名ｶﾅにｶﾅ以外の文字が含まれています。",
                      "2行目の支店番号の桁が正しくありません", "3行目の金融機関番号が入っていません", "3行目の支店番号が入っていません"}, ret.ErrList)
        Dim first = f.Get_Table().Rows(0)
        Assert.Equal({"0005", "001", ""}, {first("bankCD"), first("shitenCD"), first("shitenKana")})
        f.Close()
    End Sub

    ''' <summary>
    ''' 基本情報登録: the school's own account: bank and branch from frmSelectBank (F7, F8), codes padded when left,
    ''' a non-numeric bank code refused, and F12 writes 基本情報 row 1.
    ''' </summary>
    <Fact>
    Public Sub KihonM_SavesTheSchoolsAccount()
        Start()
        SeedBanks()
        Dim f = Open(Of frmKihonM)()
        Dim leave = Sub(box As Control, text As String, [next] As Control)
                        box.Focus() : box.Text = text : [next].Focus() : Application.DoEvents()
                    End Sub
        Using d As New Dialogs(Sub(x) Pick(x, If(CType(x, frmSelectBank).Kubun = 1, 1, 0)))
            Press(f, Keys.F7)
            Press(f, Keys.F8)
            leave(f.txtitakuCD, "77", f.txtkouzaNo)
            leave(f.txtkouzaNo, "45", f.txtirainin)
            leave(f.txtirainin, "ｶﾞｯｺｳ", f.txtbankCD)
            f.CmbSyumoku.SelectedIndex = 1
            leave(f.txtbankCD, "99a", f.txtshitenCD)
            leave(f.txtbankCD, "9900", f.txtshitenCD)
            leave(f.txtshitenCD, "18", f.txtitakuCD)
            Press(f, Keys.F12)
            Assert.Equal({"数値のみ入力可能です。"}, d.Messages)
        End Using
        Assert.Equal({"1|0000000077|9900|ゆうちょ銀行|ﾕｳﾁﾖ|018|〇一八||普通|0000045|ｶﾞｯｺｳ"},
                     Rows("select SEQ,itakuCD,bankCD,bankName,bankKana,shitenCD,shitenName,shitenKana,kouzaType,kouzaNo,irainin from 基本情報"))

        ' F12 with a non-numeric code still in its box saves nothing.
        f = Open(Of frmKihonM)()
        Using d As New Dialogs()
            f.txtitakuCD.Focus() : f.txtitakuCD.Text = "7a"
            Press(f, Keys.F12)
            Assert.Equal({"0000000077"}, Rows("select itakuCD from 基本情報"))
            Assert.Equal({"数値のみ入力可能です。"}, d.Messages)
            f.Close()
        End Using

        ' Another bank, typed or picked (F7), keeps the branch only if it has one of that number.
        f = Open(Of frmKihonM)()
        Using d As New Dialogs(Sub(x) Pick(x, 1))
            leave(f.txtbankCD, "5", f.txtkouzaNo)
            leave(f.txtshitenCD, "12", f.txtkouzaNo)
            Press(f, Keys.F7)
            Press(f, Keys.F12)
            Assert.Equal({"検索データが見つかりません", "検索データが見つかりません"}, d.Messages)
        End Using
        Assert.Equal({"9900|ゆうちょ銀行||"}, Rows("select bankCD,bankName,shitenCD,shitenName from 基本情報"))
    End Sub

    ''' <summary>
    ''' 摘要 rows are numbered by position when shown; F3 removes a row (the middle one, then the last),
    ''' a new row entered and left untouched is dropped, and F12 saves a typed row and deletes the removed.
    ''' </summary>
    <Fact>
    Public Sub TekiyoM_SavesTheRemarksAndDeletesTheRemovedRows()
        Start()
        Exec("insert into 摘要マスタ values(5,'消耗品購入')")
        Exec("insert into 摘要マスタ values(7,'会費')")
        Exec("insert into 摘要マスタ values(9,'印刷代')")
        Dim f = Open(Of frmTekiyoM)()
        Dim g = f.DgvEx1
        Using d As New Dialogs()
            g.Focus()
            g.CurrentCell = g(1, 1)
            Press(f, Keys.F3)
            Press(f, Keys.F3)
            g.CurrentCell = g(1, g.NewRowIndex)
            g.CurrentCell = g(1, 0)
            Type(g, g.NewRowIndex, "g支払先", "会費徴収")
            Press(f, Keys.F12)
            Assert.Equal({"削除しますか？", "削除しますか？"}, d.Messages)
        End Using
        Assert.Equal({"1|消耗品購入", "2|会費徴収"}, Rows("select * from 摘要マスタ order by 摘要コード"))
        Assert.Equal({"摘要"}, Rows("select 処理名 from 処理履歴"))

        ' The top row removed: the rows below close up, so a new row takes the next code.
        Exec("insert into 摘要マスタ values(3,'印刷代')")
        f = Open(Of frmTekiyoM)()
        g = f.DgvEx1
        Using d As New Dialogs()
            g.Focus()
            g.CurrentCell = g(1, 0)
            Press(f, Keys.F3)
            Type(g, g.NewRowIndex, "g支払先", "交通費")
            Press(f, Keys.F12)
        End Using
        Assert.Equal({"1|会費徴収", "2|印刷代", "3|交通費"}, Rows("select * from 摘要マスタ order by 摘要コード"))
    End Sub

    Private Shared Function Btn(f As Form, name As String) As Button
        Return CType(f.Controls.Find(name, True)(0), Button)
    End Function

    ''' <summary>Picks a row in frmSelectBank and presses 選択.</summary>
    Private Shared Sub Pick(f As Form, row As Integer)
        Dim g = CType(f, frmSelectBank).DgvEx1
        g.CurrentCell = g(0, row)
        Btn(f, "CmdSelect").PerformClick()
    End Sub

    Private Shared Sub SeedBanks()
        Exec("insert into 銀行マスタ values(1,'0005','三菱銀行','ﾐﾂﾋﾞｼ','001','本店','ﾎﾝﾃﾝ')")
        Exec("insert into 銀行マスタ values(2,'0005','三菱銀行','ﾐﾂﾋﾞｼ','012','駅前','ｴｷﾏｴ')")
        Exec("insert into 銀行マスタ values(3,'9900','ゆうちょ銀行','ﾕｳﾁﾖ','018','〇一八','')")
    End Sub

    Private Shared Function Rows(text As String) As String()
        Return Sql(text).Rows.Cast(Of DataRow)().Select(Function(r) String.Join("|", r.ItemArray.Select(Function(v) v.ToString()))).ToArray()
    End Function

End Class
