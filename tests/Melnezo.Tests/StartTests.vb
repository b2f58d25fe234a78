''' <summary>
''' Login, the main menu's set-up, year switch, backup, compaction: behind the licence,
''' on a fresh database.
''' </summary>
Public Class StartTests

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test starts on a database laid out anew,
    ''' with the module's connection settings reset by FreshDatabase.
    ''' </summary>
    Public Sub New()
        FreshDatabase()
    End Sub

    ''' <summary>Types into the login and presses ログイン; returns the menu it opened, if any.</summary>
    Private Function Login(user As String, pass As String, boxes As Dialogs) As frmMainMenu
        ' Stays Nothing unless the login opens a modal form; the Dialogs timer hands such a form
        ' to OnForm, which keeps it only when it is a frmMainMenu.
        Dim opened As frmMainMenu = Nothing
        boxes.OnForm = Sub(f)
                           opened = TryCast(f, frmMainMenu)
                           ' Closing ends the menu's modal loop, so that the click handler below
                           ' can return.
                           f.Close()
                       End Sub
        Using form As New frmログイン
            form.txtUser.Text = user
            form.txtPass.Text = pass
            Handler(form, "Button1_Click")
        End Using
        ' Nothing after a refused login, since no form reached OnForm.
        Return opened
    End Function

    <Fact>
    Public Sub LoginOpensTheMenuForAUserOfユーザーAndForAdmin()
        ' The row carries a 権限, which the login is expected to copy into mdl_Auth.
        Exec("insert into ユーザー (user, pass, 権限) values (?, ?, ?)", "taro", "pw1", "一般会計")
        Using boxes As New Dialogs()
            Assert.NotNull(Login("taro", "pw1", boxes))
            Assert.Equal("taro", mdl_User)
            Assert.Equal("一般会計", mdl_Auth)

            ' No ユーザー row for admin is inserted here, yet the login succeeds and leaves mdl_Auth
            ' empty.
            Assert.NotNull(Login("admin", "pass", boxes))
            Assert.Equal("admin", mdl_User)
            Assert.Equal("", mdl_Auth)
            ' Dialogs records the text of every message box, so neither login showed one.
            Assert.Empty(boxes.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub LoginRefusesAnUnknownUserAndAWrongPassword()
        Exec("insert into ユーザー (user, pass) values (?, ?)", "taro", "pw1")
        Using boxes As New Dialogs()
            ' Messages keeps call order: the unknown user gives the first text, the wrong password
            ' the second.
            Assert.Null(Login("jiro", "pw1", boxes))
            Assert.Null(Login("taro", "pw2", boxes))
            Assert.Equal({"ユーザー名が間違っています", "パスワードが間違っています"}, boxes.Messages)
            Assert.Equal("", mdl_User)
        End Using
    End Sub

    <Fact>
    Public Sub MenuSetsUpTheYearEraAndPeriodFromTodayAnd管理()
        ' The menu is never shown; subInit is called with fixed dates so that the results do not
        ' depend on today.
        Dim menu As New frmMainMenu
        ' No 管理 rows: start month 4; March still belongs to the year before.
        menu.subInit(New Date(2026, 3, 15))
        Assert.Equal(4, mdl_startMonth)
        Assert.Equal(0, mdl_PrnDlg)
        ' 西暦開始年 plus nendo gives the Western year. On 2026-03-15 with a start in month 4, March
        ' precedes April, so the fiscal year is 2025, which is 令和 7 (2025 − 2018).
        Assert.Equal(("令和", 7, 2018), (mdl_gengo, mdl_nendo, mdl_西暦開始年))
        Assert.Equal(New Date(2025, 4, 1), mdl_dateStart)
        Assert.Equal(New Date(2026, 4, 30), mdl_dateEnd)
        Assert.Equal("令和 7年度データ", menu.lbl入力年度.Text)
        ' FreshDatabase leaves mdl_SeverName empty, and then the local connection string is
        ' expected to equal mdl_conn.
        Assert.Equal(mdl_conn, mdl_connLocal)

        ' A fiscal year before 令和 began is 平成's.
        menu.subInit(New Date(2018, 5, 1))
        ' On 2018-05-01 the fiscal year began in April 2018, before 令和, so it is 平成 30.
        Assert.Equal(("平成", 30), (mdl_gengo, mdl_nendo))

        ' The rows frmStartMonth and the print setting write: start month 1, print dialog on.
        Exec("insert into 管理 values(1,1,0,0)")
        Exec("insert into 管理 values(2,1,0,0)")
        ' With a start in month 1, March 2026 already lies in fiscal year 2026, which is 令和 8
        ' (2026 − 2018).
        menu.subInit(New Date(2026, 3, 15))
        Assert.Equal((1, 1), (mdl_startMonth, mdl_PrnDlg))
        Assert.Equal(8, mdl_nendo)
        Assert.Equal(New Date(2026, 1, 1), mdl_dateStart)
        Assert.Equal(New Date(2027, 1, 31), mdl_dateEnd)
    End Sub

    <Fact>
    Public Sub YearSwitchCarriesTheMastersAndMovesThePeriod()
        Dim menu As New frmMainMenu
        ' Show runs Load, which sets up the year from today; the test reads that year afterwards.
        menu.Show()   ' Its Load sets up the year from today
        Dim year = mdl_nendo + mdl_西暦開始年
        ' One master row for the current year, passed in as the last parameter; the switch is
        ' expected to carry it over to the next year.
        Exec("insert into 会計科目マスタ values(4,'100001','一般会計','一般会計','消耗品費','','支出','しない','','1',?)", year)
        Using boxes As New Dialogs(Sub(f)
                                       Dim change = DirectCast(f, frmNendoChange)
                                       change.txt年度.Text = CStr(mdl_nendo + 1)
                                       Handler(change, "Button1_Click")
                                   End Sub)
            ' Button17 opens frmNendoChange modally, and the Dialogs timer works it from inside
            ' that loop.
            Handler(menu, "Button17_Click")
        End Using
        menu.Close()
        Assert.Equal(year + 1, mdl_nendo + mdl_西暦開始年)
        ' The new period opens on the first day of the start month in the new year.
        Assert.Equal(New Date(year + 1, mdl_startMonth, 1), mdl_dateStart)
        Assert.Equal(mdl_gengo + " " & mdl_nendo & "年度データ", menu.lbl入力年度.Text)
        Assert.Equal("消耗品費", Sql("select 目 from 会計科目マスタ where 年度=" & (year + 1)).Rows(0)(0))
    End Sub

    <Fact>
    Public Sub YearSwitchWithAJanuaryStartTakesTheNextCalendarYear()
        ' With the year starting in January the fiscal year is the calendar year, and the next one may be chosen.
        Exec("insert into 管理 values (2, 1, 0, 0)")
        Dim menu As New frmMainMenu
        menu.Show()
        Using boxes As New Dialogs(Sub(f)
                                       Dim change = DirectCast(f, frmNendoChange)
                                       change.txt年度.Text = CStr(mdl_nendo + 1)
                                       Handler(change, "Button1_Click")
                                       ' The dialog is closed explicitly after the click, so that
                                       ' the modal loop ends.
                                       change.Close()
                                   End Sub)
            Handler(menu, "Button17_Click")
        End Using
        menu.Close()
        ' With a January start the fiscal year is the calendar year, so the next one is Today.Year
        ' + 1.
        Assert.Equal(Today.Year + 1, mdl_nendo + mdl_西暦開始年)
    End Sub

    <Fact>
    Public Sub BackupCopiesTheDatabaseAndCompactionKeepsItReadable()
        Dim menu As New frmMainMenu
        menu.subInit(Today)
        ' A row that is read back after compaction to show the data survived.
        Exec("insert into ユーザー (user, pass) values (?, ?)", "taro", "pw1")
        Using boxes As New Dialogs()
            Handler(menu, "Button18_Click")
            Handler(menu, "Button19_Click")
            Assert.Equal({"バックアップが終了しました。", "データベースの最適化が終了しました。"}, boxes.Messages)
        End Using
        ' The backup is searched for in every folder under bk, by a name built from today's
        ' DayOfWeek.
        Dim saved = Directory.GetFiles(Path.Combine(Application.StartupPath, "bk"), Today.DayOfWeek & "_Kaikei.mdb", SearchOption.AllDirectories)
        Assert.Single(saved)
        Assert.Equal("pw1", Sql("select pass from ユーザー where user='taro'").Rows(0)(0))
        ' The work file used during compaction is expected to be gone afterwards.
        Assert.False(File.Exists(Path.Combine(Application.StartupPath, "DataSP2015", "wkS.mdb")))
    End Sub
End Class
