''' <summary>
''' 管理 (TLfrmMenu): each job opened from the menu's own button on a fresh database, worked through
''' the screen's handlers, and read back where the program reads it.
''' </summary>
Public Class AdminTests

    ''' <summary>Where the program is after login: a fresh database and the main menu's set-up.</summary>
    Private Shared Sub Start()
        ' Every test here starts with this call, so each begins from a fresh database with the
        ' main menu's set-up already run for the date 2025/6/1.
        FreshDatabase()
        Dim m As New frmMainMenu
        m.subInit(New Date(2025, 6, 1))
    End Sub

    ''' <summary>Clicks a menu button; work is handed the screen it opens, which is closed after.</summary>
    Private Shared Function Menu(button As String, work As Action(Of Form)) As List(Of String)
        ' The callback given to Dialogs receives each screen the menu opens; closing it after work
        ' lets the menu's handler return, and Messages then holds the message texts in the order
        ' they appeared, which the tests compare as a list.
        Using d As New Dialogs(Sub(f)
                                   work(f)
                                   f.Close()
                               End Sub)
            ' A new TLfrmMenu is built on each call and the button name picks the handler by name,
            ' so "Button2" runs Button2_Click of that menu.
            Handler(New TLfrmMenu, button & "_Click")
            Return d.Messages
        End Using
    End Function

    ''' <summary>
    ''' The screen's DgvEx1 grid must be bound to a DataTable; a screen without that control or with
    ''' another kind of source makes the casts fail rather than return Nothing.
    ''' </summary>
    Private Shared Function Table(f As Form) As DataTable
        Return CType(CType(f.Controls("DgvEx1"), DataGridView).DataSource, DataTable)
    End Function

    <Fact>
    Public Sub Gengo_RefusesABlankEraThenSavesTheRowFrmNendoChangeOffersFirst()
        Start()
        Dim msgs = Menu("Button2", Sub(f)
                                       ' The row is added with a blank 元号, so the first
                                       ' Button12_Click is refused with the single message
                                       ' asserted below; naming the last row, which is this added
                                       ' row, lets the second save go through without another
                                       ' message.
                                       Table(f).Rows.Add(99, "", 2030)
                                       Handler(f, "Button12_Click")
                                       Table(f).Rows(Table(f).Rows.Count - 1)("元号") = "新元号"
                                       Handler(f, "Button12_Click")
                                   End Sub)
        Assert.Equal({"NO・元号・開始西暦年を入力してください"}, msgs)
        ' frmNendoChange is opened only after the save, and the new era is expected first in its
        ' cmb和暦 list, so the assertion follows the saved row to the screen that reads it.
        Using n As New frmNendoChange
            n.Show()
            Assert.Equal("新元号", n.cmb和暦.Items(0))
        End Using
    End Sub

    <Fact>
    Public Sub User_SavedUserIsAcceptedByTheLoginWithItsBook()
        Start()
        ' This 同一通帳管理 row for 2025 is what the user screen offers as a book: g権限 is expected to
        ' list a blank entry followed by 一般会計.
        Exec("insert into 同一通帳管理 (項１,項,同一通帳管理,年度) values (?,?,?,?)", "1", "一般会計", "しない", 2025)
        Dim books As List(Of String) = Nothing
        Dim saved = Menu("Button3", Sub(f)
                            ' The list bound to g権限 is captured before any row is added, so the
                            ' assertion sees exactly what the screen offered when it opened.
                            books = CType(CType(f, TLfrmUser).g権限.DataSource, List(Of String))
                            Table(f).Rows.Add("taro", "pw12345", "一般会計")
                            Handler(f, "Button12_Click")
                        End Sub)
        Assert.Equal({"", "一般会計"}, books)
        Assert.Empty(saved)
        ' The login uses the name and password saved through the grid; no message and the user and
        ' book held in mdl_User and mdl_Auth show that the saved row was accepted.
        Using login As New frmログイン, d As New Dialogs()
            login.txtUser.Text = "taro"
            login.txtPass.Text = "pw12345"
            Handler(login, "Button1_Click")
            Assert.Empty(d.Messages)
        End Using
        Assert.Equal("taro", mdl_User)
        Assert.Equal("一般会計", mdl_Auth)
    End Sub

    <Fact>
    Public Sub TekiyoYo_SavesTheBudgetTableOnly()
        Start()
        ' Seeding 摘要マスタ lets the assertions show that the Button4 screen wrote to 摘要マスタ予算 and left
        ' this table's row as it was.
        Exec("insert into 摘要マスタ values(?,?)", 1, "通常の摘要")
        Menu("Button4", Sub(f)
                            ' typed into the grid's new row (frmTekiyoM numbers it on entering)
                            Dim g = CType(f.Controls("DgvEx1"), DataGridView)
                            ' Unlike the other tests, the cell is filled through the grid's new
                            ' row and Button12 is clicked with PerformClick, so the screen's own
                            ' grid and button events run as they do for a user.
                            g.CurrentCell = g.Rows(g.NewRowIndex).Cells(1)
                            g.CurrentCell.Value = "予算の摘要"
                            CType(f.Controls("Button12"), Button).PerformClick()
                        End Sub)
        Assert.Equal("予算の摘要", Sql("select 摘要 from 摘要マスタ予算").Rows(0)(0))
        Assert.Equal("通常の摘要", Sql("select 摘要 from 摘要マスタ").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub DataMaint_SavesAnEditedRowOf手数料マスタ()
        Start()
        Menu("Button11", Sub(f)
                             ' Choosing the table in cmbTable fills the grid; the edit goes to its
                             ' first row, which the assertion reads back as SEQ=1.
                             CType(f, TLfrmDataMaint).cmbTable.SelectedItem = "手数料マスタ"
                             Table(f).Rows(0)("他行30000円未満") = 550
                             Handler(f, "Button12_Click")
                         End Sub)
        Assert.Equal(550D, CDec(Sql("select 他行30000円未満 from 手数料マスタ where SEQ=1").Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub RirekiChk_ListsTheYearsHistoryNewestFirst()
        Start()
        ' A history row of 2024 is inserted directly; it must not appear, since only the two rows
        ' written below are expected on the screen.
        Exec("insert into 処理履歴 values(?,?,?,?,?,?,?)", 5, "摘要", "前の年度", New Date(2024, 5, 1), "10:00:00", 2024, "admin")
        ' The two entries are written in this order, and the screen is expected to list the later
        ' one first; column 2 of each listed row holds the text given to sub履歴登録.
        sub履歴登録("一件目", "摘要")
        sub履歴登録("二件目", "決裁者登録")
        Dim shown As New List(Of String)
        Menu("Button12", Sub(f)
                             For Each r As DataRow In Table(f).Rows
                                 shown.Add(r(2).ToString)
                             Next
                         End Sub)
        Assert.Equal({"二件目", "一件目"}, shown)
    End Sub

    <Fact>
    Public Sub MasterCsvInput_ImportsTheTickedFiles()
        Start()
        ' The folder under the temp path is reused between runs; CreateDirectory leaves an
        ' existing folder in place and WriteAllLines replaces the files each time.
        Dim dir = Path.Combine(Path.GetTempPath(), "AdminTests_csv")
        Directory.CreateDirectory(dir)
        Dim sjis = Text.Encoding.GetEncoding("shift_jis")
        ' 摘要 from field 17, latest date first; a line may have no date; the 30th field is empty
        Dim kakn = Function(d As String, t As String) String.Join(",", Enumerable.Range(0, 30).Select(Function(i) If(i = 4, d, If(i = 17, t, If(i = 0, "31", If(i = 29, "", "0"))))))
        ' After the header, 文房具 appears twice (once with no date) and 印刷代 has the latest date, so
        ' the expected master is 印刷代 then 文房具 by 摘要コード, each only once.
        File.WriteAllLines(Path.Combine(dir, "Kakn500.csv"), {"年度", kakn("20190401", "文房具"), kakn("20190501", "印刷代"), kakn("", "文房具")}, sjis)
        ' 決裁者: 69 fields; a quoted name keeps its comma
        File.WriteAllLines(Path.Combine(dir, "Komok500.csv"), {"校長," & """山田,太郎""," & String.Join(",", Enumerable.Repeat("教頭", 67))}, sjis)
        ' a previous run's rows in the work table
        Exec("insert into CSV_Import_WKTable (SEQ,F05,F18) values (?,?,?)", 1, "2030/01/01", "古い摘要")
        Dim missing As String = Nothing
        Dim msgs = Menu("Button10", Sub(f)
                                        Dim c = CType(f, TLfrmMasterCsvInput)
                                        c.TxFilePath.Text = dir & Path.DirectorySeparatorChar
                                        c.CheckBox3.Checked = True
                                        c.CheckBox7.Checked = True
                                        ' A year of "x" is refused with the message read as
                                        ' msgs(0); "31" then matches field 0 of each line and both
                                        ' ticked files are imported.
                                        c.txt取込年度.Text = "x"
                                        Handler(c, "Button12_Click")
                                        c.txt取込年度.Text = "31"
                                        Handler(c, "Button12_Click")
                                        ' a missing file is reported on its own row
                                        c.CheckBox7.Checked = False
                                        c.TxFileName3.Text = "none.csv"
                                        Handler(c, "Button12_Click")
                                        missing = c.TxFileCpyMsg3.Text
                                        ' a line that does not parse stops the import and leaves the master as it was
                                        c.TxFileName3.Text = "Kakn500.csv"
                                        ' The appended "31,x" line has two fields only; the
                                        ' FormatException it raises is caught here so the test
                                        ' goes on to check that 摘要マスタ still holds the earlier
                                        ' import unchanged.
                                        File.AppendAllLines(Path.Combine(dir, "Kakn500.csv"), {"31,x"}, sjis)
                                        Try
                                            Handler(c, "Button12_Click")
                                        Catch ex As FormatException
                                        End Try
                                    End Sub)
        Assert.Equal("年度を入力してください", msgs(0))
        Assert.Equal({"印刷代", "文房具"}, Sql("select 摘要 from 摘要マスタ order by 摘要コード").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString()))
        Dim k = Sql("select 決裁者１,決裁者２ from 書式決裁者マスタ where 区分=1").Rows(0)
        ' The quoted "山田,太郎" lands as one field in 決裁者２, so the quotes are not split on their
        ' comma.
        Assert.Equal({"校長", "山田,太郎"}, {k(0), k(1)})
        Assert.Equal("取込処理 失敗", missing)
    End Sub

    <Fact>
    Public Sub KihonInfoM_SavesTheSchool()
        Start()
        Menu("Button5", Sub(f)
                            CType(f, frmKihonInfoM).txt学校名.Text = "第一中学校"
                            CType(f, frmKihonInfoM).txt事務長名.Text = "鈴木"
                            ' Button1_Click saves the two text boxes into row SEQ=1 of 基本情報, where
                            ' the assertion reads them back.
                            Handler(f, "Button1_Click")
                        End Sub)
        Dim r = Sql("select 学校名,事務長氏名 from 基本情報 where SEQ=1").Rows(0)
        Assert.Equal({"第一中学校", "鈴木"}, {r(0), r(1)})
    End Sub

    <Fact>
    Public Sub StartMonth_RefusesThirteenAndTheMenuReadsTheSavedMonth()
        Start()
        Dim msgs = Menu("Button6", Sub(f)
                                       ' The month is typed into txt年; 13 is refused with the
                                       ' range message and 10 is saved with 更新しました。, both asserted
                                       ' in order.
                                       CType(f, frmStartMonth).txt年.Text = "13"
                                       Handler(f, "Button1_Click")
                                       CType(f, frmStartMonth).txt年.Text = "10"
                                       Handler(f, "Button1_Click")
                                   End Sub)
        Assert.Equal({"月の指定がまちがっています。（１～１２）", "更新しました。"}, msgs)
        ' A second frmMainMenu runs subInit again, and mdl_startMonth is expected to be read from
        ' the saved value, 10.
        Dim m As New frmMainMenu
        m.subInit(New Date(2025, 6, 1))
        Assert.Equal(10, mdl_startMonth)
    End Sub

    <Fact>
    Public Sub PrnSettei_SavesNotToPrintTheAdvanceHolder()
        Start()
        Menu("Button7", Sub(f)
                            CType(f, TLfrmPrnSettei).rdoShikinZentoPrintNo.Checked = True
                            Handler(f, "CmdReg_Click")
                        End Sub)
        ' mdl_ShikinZento is forced True first, so its False value after fncColumnsAdd shows that
        ' fncColumnsAdd set it from the choice saved by CmdReg_Click.
        mdl_ShikinZento = True
        fncColumnsAdd()
        Assert.False(mdl_ShikinZento)
    End Sub

    <Fact>
    Public Sub DbNetworkSettei_WritesAccDatAndAnEmptyPathDeletesIt()
        Start()
        ' acc.dat lies beside the program, in Application.StartupPath.
        Dim acc = Path.Combine(Application.StartupPath, "acc.dat")
        Dim written As String = Nothing, conn As String = Nothing
        Menu("Button9", Sub(f)
                            Dim s = CType(f, frmDbNetworkSettei)
                            s.TxtDbFolderPath.Text = Application.StartupPath
                            Handler(s, "CmdReg_Click")
                            ' The file and mdl_conn are read between the two registrations,
                            ' because the second one, with an empty path, removes acc.dat.
                            written = File.ReadAllText(acc, Text.Encoding.GetEncoding("shift_jis")).Trim()
                            conn = mdl_conn
                            s.TxtDbFolderPath.Text = ""
                            Handler(s, "CmdReg_Click")
                        End Sub)
        Assert.Equal(Application.StartupPath, written)
        ' The connection string is expected to name DataSP2015\Kaikei.mdb under the registered
        ' folder.
        Assert.Contains(Path.Combine(Application.StartupPath, "DataSP2015", "Kaikei.mdb"), conn)
        Assert.False(File.Exists(acc))
    End Sub

    <Fact>
    Public Sub CsvIO_EndGivesBackAMenuThatOpensTheNextScreen()
        Start()
        Dim opened As New List(Of Type)
        ' Here the menu is shown and its buttons clicked with PerformClick, so the same menu stays
        ' open across both screens; frmCSVIO is ended through its Button2 (Find searches nested
        ' containers) instead of Close, and every other screen is closed.
        Using admin As New TLfrmMenu, d As New Dialogs(Sub(f)
                                                           opened.Add(f.GetType())
                                                           If TypeOf f Is frmCSVIO Then CType(f.Controls.Find("Button2", True)(0), Button).PerformClick() Else f.Close()
                                                       End Sub)
            admin.Show()
            admin.Button14.PerformClick()
            admin.Button12.PerformClick()
        End Using
        ' The screens must open in this order: frmCSVIO from Button14, then TLfrmRirekiChk from
        ' Button12 of the same menu.
        Assert.Equal({GetType(frmCSVIO), GetType(TLfrmRirekiChk)}, opened)
    End Sub
End Class
