''' <summary>
''' The Access database: the OleDb stand-in over SQLite (stubs/OleDb) running the program's own Jet
''' statements on a fresh Kaikei.mdb, and Module1.fncColumnsAdd upgrading it.
''' </summary>
Public Class DatabaseTests

    ''' <summary>
    ''' The constructor starts each test on a new database, points the local connection at the same
    ''' connection, and sets the fiscal-year and user globals that the upgrade and history code
    ''' read.
    ''' </summary>
    Public Sub New()
        FreshDatabase()
        mdl_connLocal = mdl_conn
        mdl_nendo = 7
        mdl_西暦開始年 = 2018
        mdl_User = "admin"
    End Sub

    ''' <summary>Runs the upgrade the main menu runs, with its message boxes answered and kept.</summary>
    Private Function Upgrade() As List(Of String)
        ' Dialogs records every message box while it is in scope. The shared additions and then
        ' the local ones run in that order, and the recorded messages come back so a caller can
        ' require that there were none.
        Using boxes As New Dialogs()
            fncColumnsAdd()
            fncColumnsAddLocal()
            Return boxes.Messages
        End Using
    End Function

    <Fact>
    Public Sub ColumnsAddCreatesTablesAndColumnsOnceAndGetSchemaListsThem()
        Assert.Empty(Upgrade())
        ' A second upgrade that also shows no messages means the existing tables and columns are
        ' found and left alone.
        Assert.Empty(Upgrade())
        For Each t In {"印刷設定", "銀行マスタ", "振込データ", "手数料マスタ", "会計管理"}
            ' Each new table must appear exactly once in the cached schema, so a second run must
            ' not add a duplicate entry.
            Assert.Single(mdl_SchemaInfoTbl.Select("TABLE_NAME = '" & t & "'"))
        Next
        Assert.True(mdl_ShikinZento)
        Dim kanri = Sql("select top 1 * from 会計管理").Columns
        ' After the upgrade, 会計管理 has 29 columns, and the last one (index 28) is 摘要2.
        Assert.Equal({29, "摘要2"}, {kanri.Count, kanri(28).ColumnName})
        Assert.Equal("irainin", Sql("select top 1 * from 同一通帳管理").Columns(13).ColumnName)
        Assert.True(Sql("select top 1 * from wk調書").Columns.Contains("摘要Ｓ2"))
        Assert.Equal("1,0,0,110,330,440,660", String.Join(",", Sql("select * from 手数料マスタ").Rows(0).ItemArray))
    End Sub

    <Fact>
    Public Sub PositionalInsertsAndDateLiteralsSelectTheSameRowsAsDateParameters()
        Upgrade()
        ' Two entries written on the same day get SEQ 1 and 2. A Jet #yyyy/MM/dd# literal finds
        ' them, and column 3 holds today's date.
        sub履歴登録("msg", "処理")
        sub履歴登録("msg2", "処理")
        Dim log = Sql("select * from 処理履歴 where 年度=2025 and 処理日=#" & Today.ToString("yyyy/MM/dd") & "# order by SEQ")
        Assert.Equal({1L, 2L}, log.Rows.Cast(Of DataRow)().Select(Function(r) CLng(r("SEQ"))))
        Assert.Equal(Today, log.Rows(0)(3))

        ' This is a positional insert of all 29 columns. {0} becomes a date literal, {1} is the
        ' value read back as SEQ, and the single ? takes the text passed to Exec.
        Dim insert = "insert into 会計管理 values (7,#{0}#,'101',1,?,'',0,1000,0,0,0,0,0,'',0,0,{1},0,'収入','項','目','節','7','4','1','令和',1,2025,'')"
        Exec(String.Format(insert, "2025/04/01", 1), "a")
        ' The middle row has a 10:05 time written in CStr's culture format, so that form of
        ' literal must parse too.
        Exec(String.Format(insert, CStr(New Date(2025, 4, 30, 10, 5, 0)), 2), "b")
        Exec(String.Format(insert, "2025/05/01", 3), "c")
        ' The range runs from midnight on 1 April to 23:59:59 on 30 April. The 10:05 row on the
        ' 30th falls inside it and the 1 May row (SEQ 3) does not.
        Dim between = Sql("select SEQ, 年月日, 収入額 from 会計管理 where 年月日 between #" & CStr(New Date(2025, 4, 1)) & "# and #2025/4/30 23:59:59# order by SEQ")
        Assert.Equal({1L, 2L}, between.Rows.Cast(Of DataRow)().Select(Function(r) CLng(r("SEQ"))))
        Assert.Equal(New Date(2025, 4, 30, 10, 5, 0), between.Rows(1)("年月日"))
        Assert.Equal("1000", between.Rows(0)("収入額").ToString())
        ' A Date parameter must match the same stored value, time included, that the # literal in
        ' the next select matches.
        Exec("update 会計管理 set 摘要=? where 年月日=?", "x", New Date(2025, 4, 30, 10, 5, 0))
        Assert.Equal("x", Sql("select 摘要 from 会計管理 where 年月日=#" & CStr(New Date(2025, 4, 30, 10, 5, 0)) & "#").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub TopIIfIsNullAndFirstRunAsWritten()
        Upgrade()
        Assert.Equal("令和", Sql("select top 1 * from 元号マスタ order by NO desc").Rows(0)("元号"))
        ' On an empty table max(SEQ)+1 is null, so IIf gives 1. After a row with SEQ 1 it gives 2,
        ' read back as Long.
        Dim nextSeq = "select IIf(isnull(max(SEQ) +1),1,max(SEQ) +1) as MN from 銀行マスタ"
        Assert.Equal(1L, Sql(nextSeq).Rows(0)("MN"))
        Exec("insert into 銀行マスタ (SEQ, bankCD) values (1, '0001')")
        Assert.Equal(2L, Sql(nextSeq).Rows(0)("MN"))
        Exec("insert into 同一通帳管理 (項１, 項, 同一通帳管理, 年度) values ('1', '一般会計', 'しない', 2025)")
        Assert.Equal("一般会計", Sql("select 項１, First(項) as 項の先頭 from 同一通帳管理 group by 項１").Rows(0)("項の先頭"))
    End Sub

    <Fact>
    Public Sub CommandBuilderWritesAddedAndChangedRowsOfKeyedTables()
        Upgrade()
        ' After read, the rows added to pTable are inserted by the first update. The second update
        ' applies the edit to row 0 and the deletion of row 1, which leaves only 旅費.
        Dim db As New clsDB("select * from 摘要マスタ order by 摘要コード")
        db.pConn = Connection()
        db.read()
        db.pTable.Rows.Add(1, "交通費")
        db.pTable.Rows.Add(2, "消耗品")
        db.update()
        db.pTable.Rows(0)("摘要") = "旅費"
        db.pTable.Rows(1).Delete()
        db.update()
        Assert.Equal({"旅費"}, Sql("select 摘要 from 摘要マスタ").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))))

        ' TOP 1 on the still-empty table still returns the schema, so the column types can be
        ' checked before any row exists.
        db = New clsDB("select TOP 1 * from 振込データ")
        db.pConn = Connection()
        db.read()
        Assert.Equal({GetType(Boolean), GetType(Decimal), GetType(Date)},
                     {db.pTable.Columns("selectChk").DataType, db.pTable.Columns("sisyutsugaku").DataType, db.pTable.Columns("CreateDate").DataType})
        Dim row = db.pTable.NewRow()
        ' The 250 ms are written, but a whole-second literal still finds the row.
        row("SEQ") = 1 : row("selectChk") = True : row("sisyutsugaku") = 29660D : row("CreateDate") = New Date(2025, 4, 1, 9, 30, 15, 250)
        db.pTable.Rows.Add(row)
        db.update()
        Dim back = Sql("select * from 振込データ where CreateDate=#2025/04/01 9:30:15#")
        Assert.Equal({"True", "29660"}, {back.Rows(0)("selectChk").ToString(), back.Rows(0)("sisyutsugaku").ToString()})
    End Sub
End Class
