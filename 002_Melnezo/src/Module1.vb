' Shared state and helpers used across the program, in one module. getSettei loads XML settings
' into the pub fields. The connection strings mdl_conn and mdl_connLocal are opened by every
' database routine here, and each stored year is computed as mdl_nendo + mdl_西暦開始年. The Shift_JIS
' helpers cut and pad text by byte width rather than by character count. fncColumnsAdd and
' fncColumnsAddLocal first load the table list into the schema fields, since every helper in the
' default-creation region reads that list to decide whether to create a table or add columns. They
' then reload the list so it matches the upgraded database.
Imports System.Text.RegularExpressions

Module Module1
    ''' <summary>
    ''' getSettei fills every pub field below from the XML settings file, passing each value through
    ''' fncNulRep so it ends up trimmed and non-Nothing.
    ''' </summary>
    Public pubServer As String
    Public pubUser As String
    Public pubPass As String
    Public pubDb As String
    Public pubPrnname As String
    Public pubPrnsize As String
    Public pubPrnunit As String
    Public pubPrnDlg As String
    Public pubPreview As String
    Public pubSenyo As String           '専用機タイプ
    Public pubShameiS As String           '社名スモール
    Public pubShameiZ As String           '社名全角
    Public pubBikouZ As String            '備考
    Public mdl_connection As System.Data.OleDb.OleDbConnection
    ''' <summary>
    ''' Connection string for the main database; every routine here that opens the main database
    ''' uses it.
    ''' </summary>
    Public mdl_conn As String
    Public mdl_cmd As System.Data.OleDb.OleDbCommand

    '----PC名でindexを作成（ローカル値の取得用）　2021/10/6
    Public mdl_connLocal As String
    '----PC名でindexを作成（ローカル値の取得用）　後


    Public mdl_nendo As Integer   '年度
    Public mdl_gengo As String    '元号
    ''' <summary>
    ''' fnc年度内日付chk treats both of these bounds as inclusive.
    ''' </summary>
    Public mdl_dateStart As Date  '期間開始
    Public mdl_dateEnd As Date  '期間終了

    '----西暦対応
    Public mdl_西暦開始年 As Integer '西暦開始年
    '----西暦対応　後

    '----予算（収入）　20231128
    Public mdl_yIn予算収入 As Decimal
    ''' <summary>
    ''' sub予算入力 reads these three income totals only after the income dialog closes, then hands them
    ''' to the expense-side dialog.
    ''' </summary>
    Public mdl_yIn前年予算収入 As Decimal
    Public mdl_yIn比較収入 As Decimal
    '----予算（収入）　後

    Public kihonMdb As String
    Public kaikeiMdb As String
    '----PC名でindexを作成（ローカル値の取得用）　
    Public kaikeiMdbLocal As String
    '----PC名でindexを作成（ローカル値の取得用）　後
    Public mdl_AppPath As String = Application.StartupPath
    ''' <summary>
    ''' sub履歴登録 writes this user into each history row, with single quotes doubled.
    ''' </summary>
    Public mdl_User As String
    Public mdl_Auth As String
    Public Enum BankEnum
        BankCD = 1
        ShitenCD = 2
    End Enum
    Public Enum ShiharaisetteiEnum
        明細毎 = 0
        まとめて作成 = 1
    End Enum
    Public Enum FurikomimotoKouzaEnum
        代表口座 = 0
        会計毎口座 = 1
    End Enum
    ''' <summary>
    ''' Path of a text file; fncバックアップ reads only its first line, as the server folder that holds
    ''' the database.
    ''' </summary>
    Public mdl_AccSettei As String

    ''' <summary>
    ''' Set by fncバックアップ: the first line of mdl_AccSettei, or an empty string when that file does
    ''' not exist.
    ''' </summary>
    Public mdl_SeverName As String
    Public mdl_PrnDlg As Integer
    Public mdl_LicenseNo As String

    ''' <summary>
    ''' Chooses which side fncZeroLeftOrRight pads with zeros.
    ''' </summary>
    Public Enum LeftRightEnum
        Left = 0
        Right = 1
    End Enum
    Public mdl_NetWk As Integer

    '余白
    Public mdl_Yohaku As Integer
    '繰越開始月
    Public mdl_startMonth As Integer
    '資金前残
    Public mdl_ShikinZento As Boolean = True
    '仕入内訳
    Public mdl_SishutuBessi As Integer
    'コンボボックス選択肢
    Public mdl_cmbMasterList As New List(Of String) From {"", "普通", "当座"}
    'Schema table
    Public mdl_SchemaInfoTbl As DataTable
    ''' <summary>
    ''' Table lists taken from GetSchema("Tables"), one row per table with a TABLE_NAME column; the
    ''' column-add helpers search them by name.
    ''' </summary>
    Public mdl_SchemaInfoTblLocal As DataTable

    ''' <summary>
    ''' Fits text into exactly pﾊﾞｲﾄ数 Shift_JIS bytes, padding with spaces. A two-byte character is
    ''' appended only if it ends inside the width, so the final MidB cut never splits one. Example:
    ''' "あいう" at width 5 keeps "あい" (4 bytes), then 5 spaces are appended and the first 5 bytes are
    ''' taken, giving "あい" plus one space. Single-byte characters are not checked in the loop; any
    ''' excess is removed by MidB.
    ''' </summary>
    Public Function fnc文字数で作成(ByVal p文字列 As String, ByVal pﾊﾞｲﾄ数 As Integer) As String

        fnc文字数で作成 = ""

        Dim wkLen As Integer
        wkLen = p文字列.Length

        '--0詰 2013/02/08
        Dim EncFrom As System.Text.Encoding = System.Text.Encoding.GetEncoding("Shift_JIS")
        '----0詰

        For i As Integer = 0 To wkLen - 1

            ' A two-byte character stops the loop once the bytes already kept reach width minus
            ' one, because it would end past the width.
            If System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(p文字列.Substring(i, 1)) = 2 And System.Text.Encoding.GetEncoding("Shift-Jis").GetByteCount(fnc文字数で作成) >= pﾊﾞｲﾄ数 - 1 Then Exit For
            fnc文字数で作成 = fnc文字数で作成 & p文字列.Substring(i, 1)
        Next

        '2015/03/05　右寄せが正確で無いので対応

        fnc文字数で作成 = MidB(fnc文字数で作成 & Space(pﾊﾞｲﾄ数), 1, pﾊﾞｲﾄ数)

    End Function
    ''' <summary>
    ''' Same cut as fnc文字数で作成, but with no padding, so the result can be shorter than the width.
    ''' Example: "abcdef" at width 4 gives "abcd", and "abあ" at width 3 gives "ab".
    ''' </summary>
    Public Function fnc文字数で作成そのまま(ByVal p文字列 As String, ByVal pﾊﾞｲﾄ数 As Integer) As String

        fnc文字数で作成そのまま = ""

        Dim wkLen As Integer
        wkLen = p文字列.Length

        '--0詰 2013/02/08
        Dim EncFrom As System.Text.Encoding = System.Text.Encoding.GetEncoding("Shift_JIS")
        '----0詰

        For i As Integer = 0 To wkLen - 1

            ' The loop stops before a two-byte character that would cross the width, and stops at
            ' any character once the width is already full.
            If (System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(p文字列.Substring(i, 1)) = 2 And System.Text.Encoding.GetEncoding("Shift-Jis").GetByteCount(fnc文字数で作成そのまま) >= pﾊﾞｲﾄ数 - 1) Or System.Text.Encoding.GetEncoding("Shift-Jis").GetByteCount(fnc文字数で作成そのまま) >= pﾊﾞｲﾄ数 Then Exit For
            fnc文字数で作成そのまま = fnc文字数で作成そのまま & p文字列.Substring(i, 1)
        Next

    End Function

    ''' <summary>
    ''' Length in Shift_JIS bytes; a full-width character counts 2 and an ASCII character counts 1.
    ''' </summary>
    Public Function LenB(ByVal stTarget As System.String) As Integer
        LenB = System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(stTarget)
    End Function


    ''' <summary>
    ''' Byte-based substring: iStart is 1-based and iByteSize is a byte count. GetString throws
    ''' ArgumentOutOfRangeException when the range runs past the encoded bytes.
    ''' </summary>
    Public Function MidB( _
        ByVal stTarget As System.String, ByVal iStart As Integer, ByVal iByteSize As Integer) As System.String
        Dim oMyEncoding As System.Text.Encoding = _
            System.Text.Encoding.GetEncoding("Shift_JIS")
        Dim bytTarget As Byte() = oMyEncoding.GetBytes(stTarget)

        ' Converts the 1-based start to the 0-based byte index that GetString expects.
        Return oMyEncoding.GetString(bytTarget, iStart - 1, iByteSize)
    End Function


    ''' <summary>
    ''' Returns the last iByteSize bytes of the Shift_JIS form, decoded back to a string. It throws
    ''' if iByteSize exceeds the byte length.
    ''' </summary>
    Public Function RightB( _
        ByVal stTarget As System.String, ByVal iByteSize As Integer) As System.String
        Dim oMyEncoding As System.Text.Encoding = _
            System.Text.Encoding.GetEncoding("Shift_JIS")
        Dim bytTarget As Byte() = oMyEncoding.GetBytes(stTarget)

        Return oMyEncoding.GetString(bytTarget, bytTarget.Length - iByteSize, iByteSize)
    End Function


    ''' <summary>
    ''' Reads the XML settings file into the pub fields. Errors from opening or deserializing the
    ''' file reach the caller; the stream is closed either way.
    ''' </summary>
    Public Sub getSettei(ByVal pFile As String)

        Dim seting As New clsSettings
        Dim xs As New System.Xml.Serialization.XmlSerializer(GetType(clsSettings))
        ' FileMode.Open requires the file to exist; the stream is created before the Try, so if
        ' this line throws, there is nothing to close.
        Dim fs As New System.IO.FileStream(pFile, System.IO.FileMode.Open)
        Try


        ' Deserialize throws InvalidOperationException when the XML does not match clsSettings;
        ' Finally still closes the stream.
        Dim settings1 As clsSettings = CType(xs.Deserialize(fs), clsSettings)


        ' fncNulRep turns a missing element (Nothing) into "" and trims the rest, so later string
        ' comparisons on these fields are safe.
        pubServer = fncNulRep(settings1.pServer)
        pubUser = fncNulRep(settings1.pUser)
        pubPass = fncNulRep(settings1.pPass)
        pubDb = fncNulRep(settings1.pDb)

        pubPrnname = fncNulRep(settings1.pPrnname)
        pubPrnsize = fncNulRep(settings1.pPrnsize)
        pubPrnunit = fncNulRep(settings1.pPrnunit)

        pubPrnDlg = fncNulRep(settings1.pPrnDlg)

        pubPreview = fncNulRep(settings1.pChkPreview)


        pubSenyo = fncNulRep(settings1.pSenyo)

        pubShameiS = fncNulRep(settings1.pShameiS)
        pubShameiZ = fncNulRep(settings1.pShameiZ)

        pubBikouZ = fncNulRep(settings1.pBikouZ)

        Finally
            ' Releases the file handle even when deserialization failed, so the settings file is
            ' not left locked.
            fs.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Normalizes a string: Nothing becomes "", and any other value is returned with surrounding
    ''' whitespace trimmed.
    ''' </summary>
    Public Function fncNulRep(ByVal pMoji As String) As String

        ''null判定
        If IsDBNull(pMoji) Then
            Return ""
        Else
            If pMoji Is Nothing Then
                Return ""
            Else

                ' Trim removes leading and trailing white space only; inner spaces stay.
                Return pMoji.Trim
            End If
        End If
    End Function

    ''' <summary>
    ''' Turns a database value into a Decimal: DBNull and Nothing both become 0. Other values go
    ''' through implicit late-bound conversion, so a non-numeric string throws InvalidCastException.
    ''' </summary>
    Public Function fncNulRep0(ByVal pMoji As Object) As Decimal

        ''null判定
        If IsDBNull(pMoji) Then
            Return 0
        Else
            If pMoji Is Nothing Then
                Return 0
            Else

                ' Numeric values and numeric strings are converted here because the function
                ' returns Decimal.
                Return pMoji
            End If
        End If
    End Function
    ''' <summary>
    ''' Two-step dialog chain: frmShusiInput1 (with prType 1) picks an item, and its prCodeS becomes
    ''' prKaikeiKbn for the input form.
    ''' </summary>
    Public Sub sub収支入力()

        Dim frm As New frmShusiInput1

        frm.prType = 1

        frm.ShowDialog()

        ' An empty prName after the first dialog ends the flow without opening the second form.
        If frm.prName = "" Then
            Exit Sub
        End If

        Dim frm2 As New frmShusiInput3

        frm2.prKaikeiKbn = frm.prCodeS

        frm2.ShowDialog()
    End Sub
    ''' <summary>
    ''' Same first dialog as sub収支入力, followed by two budget forms for the chosen code: income
    ''' first, then expense.
    ''' </summary>
    Public Sub sub予算入力()

        Dim frm As New frmShusiInput1

        frm.prType = 1

        frm.ShowDialog()

        If frm.prName = "" Then
            Exit Sub
        End If

        '----予算（収入）　20231128
        Dim frm2 As New frmYosanInput
        ' The income form is shown modally and runs to completion before the expense form is
        ' built.
        frm2.prKaikeiKbn = frm.prCodeS
        frm2.prShusiKBN = "収入"
        frm2.ShowDialog()

        ' The module-level income totals are read only at this point, so any values written during
        ' the income dialog reach the expense form.
        Dim frm3 As New frmYosanInput
        frm3.prKaikeiKbn = frm.prCodeS
        frm3.prYIN予算 = mdl_yIn予算収入
        frm3.prYIN前予 = mdl_yIn前年予算収入
        frm3.prYIN比較 = mdl_yIn比較収入
        frm3.prShusiKBN = "支出"
        frm3.ShowDialog()
        '----予算（収入）　後

    End Sub

    ''' <summary>
    ''' Same picker step as sub収支入力, then the budget increase/decrease form for the chosen code.
    ''' </summary>
    Public Sub sub予算増減入力()

        Dim frm As New frmShusiInput1

        frm.prType = 1

        frm.ShowDialog()

        If frm.prName = "" Then
            Exit Sub
        End If

        Dim frm2 As New frmYosanZogenInput

        frm2.prKaikeiKbn = frm.prCodeS

        frm2.ShowDialog()

    End Sub

    ''' <summary>
    ''' Inclusive range check against mdl_dateStart and mdl_dateEnd. A date carrying a time of day
    ''' compares after a midnight end date, so 10:00 on the end day returns False if mdl_dateEnd is
    ''' at midnight.
    ''' </summary>
    Public Function fnc年度内日付chk(ByVal pDate As Date) As Boolean

        '日付が開始日と終了日の間であるか否か
        If pDate >= mdl_dateStart And pDate <= mdl_dateEnd Then

            fnc年度内日付chk = True
        Else

            fnc年度内日付chk = False

        End If

    End Function
    ''' <summary>
    ''' Carries the 会計科目マスタ rows and the 同一通帳管理 rows into the target year, computed as mdl_nendo +
    ''' mdl_西暦開始年 + pNendoUpd (for example 5 + 2018 + 1 = 2024). It does nothing if the target year
    ''' already has rows. Each run copies from whatever year is currently highest in each table.
    ''' </summary>
    Public Sub sub会計名マスタ繰越(ByVal pNendoUpd As Integer)

        Dim sql As String
        Dim clsDB As clsDB

        Dim tbl As New DataTable

        ' One connection is shared by the existence check, the copy queries and every insert; cmd
        ' is reused for each statement.
        Using cnn As New System.Data.OleDb.OleDbConnection
            cnn.ConnectionString = mdl_conn
            cnn.Open()
            Using cmd As New System.Data.OleDb.OleDbCommand
                cmd.Connection = cnn
                '会計名マスタ存在チェック
                sql = "select * from 会計科目マスタ" & _
                " where " & _
                "年度=" & mdl_nendo + mdl_西暦開始年 + pNendoUpd
                ' clsDB runs the select on the open connection given in pConn, and its pTable
                ' holds the result rows.
                clsDB = New clsDB(sql)
                clsDB.pConn = cnn
                clsDB.read()
                ' The existence check makes the carry-over run at most once per target year; a
                ' later call finds the rows and skips everything.
                If clsDB.pTable.Rows.Count = 0 Then
                    '会計名マスタなし
                    '----会計名マスタ繰越前処理
                    Try

                        '同一通帳管理削除
                        sql = "delete from 同一通帳管理"
                        ' Clears 同一通帳管理 rows already present for the target year so that the copy
                        ' below does not duplicate them.
                        sql = sql & " where 年度=" & mdl_nendo + mdl_西暦開始年 + pNendoUpd
                        cmd.CommandText = sql
                        cmd.ExecuteNonQuery()

                        '前年度会計名マスタ取得
                        sql = "select * from 会計科目マスタ where 年度=(select MAX(年度) from 会計科目マスタ)"
                        ' MAX(年度) is evaluated on the current data, so the source is the highest
                        ' year present, not necessarily the year just before the target.
                        clsDB = New clsDB(sql)
                        clsDB.pConn = cnn
                        clsDB.read()

                        ''add 2016/06/03
                        tbl = clsDB.pTable.Copy

                        ' The loop reads from a copy of the source rows, so reassigning clsDB
                        ' later does not affect it.
                        For i As Integer = 0 To tbl.Rows.Count - 1
                            '会計名マスタ登録
                            sql = "insert into 会計科目マスタ values(" & _
                                "4"

                            ' Positional VALUES: the constant 4, then the nine source columns,
                            ' then the target year. The order must match the table's column order.
                            ' Every source value is sent as a quoted text literal.
                            sql = sql & "," & fncSqlEescape(tbl.Rows(i)("会計名コード").ToString)
                            '----会計区分　20241120
                            sql = sql & "," & fncSqlEescape(tbl.Rows(i)("会計名").ToString)
                            sql = sql & "," & fncSqlEescape(tbl.Rows(i)("項").ToString)
                            sql = sql & "," & fncSqlEescape(tbl.Rows(i)("目").ToString)
                            sql = sql & "," & fncSqlEescape(tbl.Rows(i)("節").ToString)

                            sql = sql & "," & fncSqlEescape(tbl.Rows(i)("収支").ToString)

                            sql = sql & "," & fncSqlEescape(tbl.Rows(i)("同一通帳管理").ToString)
                            sql = sql & "," & fncSqlEescape(tbl.Rows(i)("備考").ToString)
                            sql = sql & "," & fncSqlEescape(tbl.Rows(i)("項１").ToString)
                            '----会計区分　後
                            sql = sql & "," & mdl_nendo + mdl_西暦開始年 + pNendoUpd & ")"
                            ''add 2016/06/ 03

                            cmd.CommandText = sql
                            ' Each row is inserted separately; a failure partway leaves the
                            ' earlier rows in place until the Catch cleanup removes them.
                            cmd.ExecuteNonQuery()

                        Next

                        '----会計名マスタ繰越前処理　後

                        '同一通帳管理
                        '----同一通帳管理　項１　20241126
                        '----自動作成対応　20231009
                        sql = "select * from 同一通帳管理 " & _
                             " where 年度=(select MAX(年度) from 同一通帳管理)"

                        ' The target year's 同一通帳管理 rows were deleted above, so MAX(年度) here comes
                        ' from the remaining years.
                        clsDB = New clsDB(sql)
                        clsDB.pConn = cnn
                        clsDB.read()

                        ' Each source row is inserted for the target year. The year goes in as the
                        ' fourth value, after 項１, 項 and 同一通帳管理, followed by the ten bank and
                        ' account text columns.
                        For i As Integer = 0 To clsDB.pTable.Rows.Count - 1
                            sql = "insert into 同一通帳管理 " & _
                                 "values(" & _
                                fncSqlEescape(clsDB.pTable.Rows(i)("項１").ToString)
                            sql = sql & "," & fncSqlEescape(clsDB.pTable.Rows(i)("項").ToString)
                            ' The year is appended unquoted as a number, while the text columns
                            ' around it go through fncSqlEescape.
                            sql = sql & "," & fncSqlEescape(clsDB.pTable.Rows(i)("同一通帳管理").ToString) & "," & mdl_nendo + mdl_西暦開始年 + pNendoUpd
                            sql = sql & "," & fncSqlEescape(clsDB.pTable.Rows(i)("itakuCD").ToString)
                            sql = sql & "," & fncSqlEescape(clsDB.pTable.Rows(i)("bankCD").ToString)
                            sql = sql & "," & fncSqlEescape(clsDB.pTable.Rows(i)("bankName").ToString)
                            sql = sql & "," & fncSqlEescape(clsDB.pTable.Rows(i)("bankKana").ToString)
                            sql = sql & "," & fncSqlEescape(clsDB.pTable.Rows(i)("shitenCD").ToString)
                            sql = sql & "," & fncSqlEescape(clsDB.pTable.Rows(i)("shitenName").ToString)
                            sql = sql & "," & fncSqlEescape(clsDB.pTable.Rows(i)("shitenKana").ToString)
                            sql = sql & "," & fncSqlEescape(clsDB.pTable.Rows(i)("kouzaType").ToString)
                            sql = sql & "," & fncSqlEescape(clsDB.pTable.Rows(i)("kouzaNo").ToString)
                            sql = sql & "," & fncSqlEescape(clsDB.pTable.Rows(i)("irainin").ToString)
                            sql = sql & ")"
                            cmd.CommandText = sql
                            cmd.ExecuteNonQuery()
                        Next

                    Catch ex As Exception

                        ' Any failure is shown in a message box and not rethrown. Rows inserted
                        ' for the target year are deleted so that a later run carries over again.
                        Try
                            ' The parameter added next stays attached to cmd, so the second delete
                            ' below reuses the same year for its ? placeholder.
                            cmd.CommandText = "delete from 会計科目マスタ where 年度=?"
                            ' OLE DB binds parameters by position, so the name "@年度" only labels
                            ' this parameter; the ? placeholder receives its value.
                            cmd.Parameters.AddWithValue("@年度", mdl_nendo + mdl_西暦開始年 + pNendoUpd)
                            cmd.ExecuteNonQuery()
                            ' Runs with the parameter still attached from the first delete,
                            ' removing the target year's 同一通帳管理 rows as well.
                            cmd.CommandText = "delete from 同一通帳管理 where 年度=?"
                            cmd.ExecuteNonQuery()
                        Catch
                        End Try
                        MessageBox.Show(ex.Message, "会計名マスタ作成にてエラー")

                    End Try

                End If
            End Using
        End Using
    End Sub
    ''' <summary>
    ''' 入力の無い新行（一覧の最後の空行）を表から除く：一覧の登録（F12）はそれを登録しない
    ''' </summary>
    Public Sub sub空行除外(ByVal pTable As DataTable)
        ' Select with DataViewRowState.Added returns an array snapshot of rows that were never
        ' saved, so removing rows inside this loop does not disturb the enumeration.
        For Each r As DataRow In pTable.Select("", "", DataViewRowState.Added)
            ' Only rows where every column is DBNull are removed; a row with any entered value, or
            ' any row already saved, is left as it is.
            If r.ItemArray.All(AddressOf IsDBNull) Then pTable.Rows.Remove(r)
        Next
    End Sub
    ''' <summary>
    ''' Appends one row to 処理履歴 for the current year, with SEQ one above that year's maximum. For
    ''' example, a maximum of 41 gives 42, and a year with no rows gets 1.
    ''' </summary>
    Public Sub sub履歴登録(ByVal pMsg As String, ByVal pShori As String)
        Using cnn As New System.Data.OleDb.OleDbConnection

            Dim sql As String
            Dim clsDB As clsDB

            Dim pSEQ As Decimal
            cnn.ConnectionString = mdl_conn
            cnn.Open()
            Using cmd As New System.Data.OleDb.OleDbCommand
                cmd.Connection = cnn
                '年度の処理履歴を取得
                sql = "select max(SEQ) as MN from 処理履歴"
                ' SEQ is numbered per year: the maximum only looks at rows whose 年度 is mdl_nendo +
                ' mdl_西暦開始年.
                sql = sql & " where 年度=" & mdl_nendo + mdl_西暦開始年

                clsDB = New clsDB(sql)
                clsDB.pConn = cnn
                clsDB.read()

                ' MAX over no rows returns one row holding DBNull, which is why the DBNull check
                ' inside is needed as well as the row count.
                If clsDB.pTable.Rows.Count > 0 Then
                    If IsDBNull(clsDB.pTable.Rows(0)("MN")) Then
                        pSEQ = 0
                    Else
                        pSEQ = clsDB.pTable.Rows(0)("MN")
                    End If
                Else
                    pSEQ = 0
                End If
                ' Positional VALUES: SEQ, pShori, pMsg, the date, the time as text, the year and
                ' the user. Quotes in the text values are doubled.
                sql = "insert into 処理履歴 values("
                sql = sql & pSEQ + 1 & ",'" & Replace(pShori, "'", "''") & "','" & Replace(pMsg, "'", "''")
                ' The date is sent as an Access #...# date literal and the time as a separate
                ' HH:mm:ss text value.
                sql = sql & "',#" & Now.ToString("yyyy/MM/dd") & "#" & ",'" & Now.ToString("HH:mm:ss")
                sql = sql & "'," & mdl_nendo + mdl_西暦開始年 & ",'" & Replace(mdl_User, "'", "''") & "')"
                cmd.CommandText = sql
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub
    ''' <summary>
    ''' Returns 0 or 1 from the column named pChosho &amp; "調書" in 出力調書マスタ for the given 項１. If
    ''' there is no matching row the result is 1; a stored 0 or Null gives 0; any other value gives
    ''' 1.
    ''' </summary>
    Public Function fnc調書印刷(ByVal pKou1 As String, ByVal pChosho As String) As Integer
        Dim r As Integer


        r = 1
        Using cnn As New System.Data.OleDb.OleDbConnection(mdl_conn)
            ' The column name is built by concatenating pChosho into the SQL, while 項１ is passed
            ' as a parameter.
            Using cmd As New System.Data.OleDb.OleDbCommand("select " & pChosho & "調書 from 出力調書マスタ where 項１=?", cnn)
                cmd.Parameters.AddWithValue("?", pKou1)
                cnn.Open()
                Dim v As Object = cmd.ExecuteScalar()
                ' ExecuteScalar returns Nothing when no row matches, which keeps the default of 1.
                ' A DBNull value goes through fncNulRep0 and becomes 0.
                If v IsNot Nothing Then r = If(fncNulRep0(v) = 0, 0, 1)
            End Using
        End Using
        Return r

    End Function

    ''' <summary>
    ''' Copies Kaikei.mdb into bk\&lt;weekday folder&gt;. The copy overwrites the file with the same
    ''' name, so each weekday keeps one copy that is replaced a week later. Returns 0 on success and
    ''' 1 on any exception, without a message.
    ''' </summary>
    Public Function fncバックアップ()

        Try
            Dim strSrcPath As String
            Dim strDestnationPath As String
            Dim strWN As String

            strWN = "Z"
            ' The folder name is a digit followed by the Japanese weekday name, so the seven
            ' folders sort from Sunday to Saturday.
            Select Case Today.DayOfWeek
                Case System.DayOfWeek.Sunday
                    strWN = "0日曜日"
                Case System.DayOfWeek.Monday
                    strWN = "1月曜日"
                Case System.DayOfWeek.Tuesday
                    strWN = "2火曜日"
                Case System.DayOfWeek.Wednesday
                    strWN = "3水曜日"
                Case System.DayOfWeek.Thursday
                    strWN = "4木曜日"
                Case System.DayOfWeek.Friday
                    strWN = "5金曜日"
                Case System.DayOfWeek.Saturday
                    strWN = "6土曜日"
            End Select
            ' This assignment always produces a non-empty path.
            strDestnationPath = Application.StartupPath & "\bk\" & strWN
            strSrcPath = Application.StartupPath & "\dataSP2015\Kaikei.mdb"

            ' When the settings file exists, its first line is taken as the server folder, and the
            ' database is copied from there instead of from the local application folder.
            If IO.File.Exists(mdl_AccSettei) Then
                Using sr As New IO.StreamReader(mdl_AccSettei, System.Text.Encoding.GetEncoding("shift_jis"))

                    '先頭行から順に1行読み込む
                    mdl_SeverName = sr.ReadLine
                End Using
                ' An empty settings file makes ReadLine return Nothing; the concatenation then
                ' treats it as "", giving a path that starts with "\DataSP2015".
                strSrcPath = mdl_SeverName & "\DataSP2015\Kaikei.mdb"
            Else
                ' Clearing the server name here keeps mdl_SeverName consistent with the local
                ' source path.
                mdl_SeverName = ""
                strSrcPath = Application.StartupPath & "\DataSP2015\Kaikei.mdb"
            End If

            If String.IsNullOrEmpty(strDestnationPath) Then
                strDestnationPath = Application.StartupPath & "\bk"
            End If
            ' CreateDirectory also creates the missing bk parent. The copied file is named with
            ' Today.DayOfWeek, which VB concatenates as its number, for example "1_Kaikei.mdb" on
            ' Monday.
            If System.IO.Directory.Exists(strDestnationPath) = False Then
                System.IO.Directory.CreateDirectory(strDestnationPath)
            End If

            'ファイルが存在する場合、上書きするかどうかを指定するタイプのOverloadsメソッドを呼び出す。

            IO.File.Copy(strSrcPath, strDestnationPath & "\" & Today.DayOfWeek & "_Kaikei.mdb", True)
            ' Waits one second after the copy before reporting success.
            System.Threading.Thread.Sleep(1000) '1秒待つ

            ' Any failure, including a missing source file or a locked database, ends in the Catch
            ' below and returns 1.
            Return 0
        Catch ex As Exception

            Return 1
        End Try
    End Function

    ''' <summary>
    '''           文字列の一部を置き換える
    ''' </summary>
    ''' <param name="pItxt">変換文字列</param>
    ''' <param name="pFr1">変換前文字</param>
    ''' <param name="pTo1">変換後文字</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function fncMojiRep(ByVal pItxt As String, ByVal pFr1 As String, ByVal pTo1 As String)
        ' String.Replace throws ArgumentException when pFr1 is empty, and ArgumentNullException
        ' when it is Nothing.
        Return pItxt.Replace(pFr1, pTo1)
    End Function


    ''' <summary>
    ''' 文字列にNullがきたら空文字を返す
    ''' </summary>
    ''' <param name="val"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function fncNullRepSpace(ByVal val As String) As String
        ' A Nothing argument is returned as Nothing, unlike fncNulRep.
        If IsDBNull(val) Then
            Return ""
        Else
            Return val
        End If
    End Function

    ''' <summary>
    ''' 列追加
    ''' </summary>
    Public Sub fncColumnsAdd()

        ''スキーマ情報取得
        fncGetTblSchema()

        ' The schema list is loaded before this block; each helper reads it and skips its work
        ' when the table already exists (create helpers) or is absent (column helpers).
        Using cnn2 As New System.Data.OleDb.OleDbConnection
            cnn2.ConnectionString = mdl_conn
            Try
                cnn2.Open()

                ' Runs first and also sets mdl_ShikinZento from 印刷設定, so the flag is loaded on
                ' every upgrade pass.
                Call fncPrintSetting(cnn2)
                Call fncBankM(cnn2)
                Call fncDouitsuKanriM(cnn2)
                Call fncKihon(cnn2)
                Call fncShiharai(cnn2)

                ' Helpers run in order; an exception in one shows the message box and skips the
                ' rest of them and the schema reload.
                Call fncFurikomiData(cnn2)
                Call fncTesuuryouM(cnn2)
                Call fncKaikeiKanri(cnn2)

                ''列追加した後に、スキーマ情報取得、グローバル変数を更新
                fncGetTblSchema()

            Catch ex As Exception
                MessageBox.Show("テーブル追加処理中にエラーが発生しました。" & ex.Message, "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End Using

    End Sub

    ''' <summary>
    ''' 列追加(Local)
    ''' </summary>
    Public Sub fncColumnsAddLocal()

        ''スキーマ情報取得
        fncGetTblSchemaLocal()

        ' Same pattern as fncColumnsAdd, applied to the local database through mdl_connLocal and
        ' the Local schema list.
        Using cnn2 As New System.Data.OleDb.OleDbConnection
            cnn2.ConnectionString = mdl_connLocal
            Try
                cnn2.Open()

                Call fncWkChosho(cnn2)

                ''列追加した後に、スキーマ情報取得、グローバル変数を更新
                fncGetTblSchemaLocal()

            Catch ex As Exception
                MessageBox.Show("テーブル追加処理中にエラーが発生しました。" & ex.Message, "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End Using

    End Sub
    ''' <summary>
    ''' Refreshes mdl_SchemaInfoTbl; it must run before any helper in the default-creation region,
    ''' because they test table existence against it.
    ''' </summary>
    Public Sub fncGetTblSchema()
        Using cnn As New System.Data.OleDb.OleDbConnection
            cnn.ConnectionString = mdl_conn
            cnn.Open()
            mdl_SchemaInfoTbl = cnn.GetSchema("Tables")
        End Using
    End Sub

    ''' <summary>
    ''' Local counterpart, read only by fncWkChosho.
    ''' </summary>
    Public Sub fncGetTblSchemaLocal()
        Using cnn As New System.Data.OleDb.OleDbConnection
            cnn.ConnectionString = mdl_connLocal
            cnn.Open()
            mdl_SchemaInfoTblLocal = cnn.GetSchema("Tables")
        End Using
    End Sub

#Region "デフォルト作成用"
    ''' <summary>
    ''' Creates 印刷設定 with the single row SEQ 1, SHIKINZENTO 1 when it is absent, then loads that row
    ''' into mdl_ShikinZento. Any nonzero value gives True and 0 gives False.
    ''' </summary>
    Private Sub fncPrintSetting(ByRef cnn As System.Data.OleDb.OleDbConnection)
        Dim sql As String

        ' With no schema list loaded, the flag falls back to True without touching the database.
        If Not (mdl_SchemaInfoTbl Is Nothing) AndAlso mdl_SchemaInfoTbl.Rows.Count > 0 Then
            If mdl_SchemaInfoTbl.Select("TABLE_NAME = '印刷設定'").Count() = 0 Then
                Using cmd As New System.Data.OleDb.OleDbCommand
                    Dim updsqlstr As String

                    ''印刷設定
                    updsqlstr = "CREATE TABLE 印刷設定"
                    updsqlstr = updsqlstr & "(SEQ INTEGER PRIMARY KEY NOT NULL, "
                    updsqlstr = updsqlstr & "SHIKINZENTO INTEGER DEFAULT 1)"
                    cmd.Connection = cnn
                    cmd.CommandText = updsqlstr
                    cmd.ExecuteNonQuery()

                    Dim insertsql As String = "insert into 印刷設定 (SEQ,SHIKINZENTO) VALUES (1,1) "
                    cmd.Connection = cnn
                    cmd.CommandText = insertsql
                    cmd.ExecuteNonQuery()
                End Using
            End If
            ' The row with SEQ 1 must exist; if the table exists without it, Rows(0) throws and
            ' fncColumnsAdd reports the error and skips the later helpers.
            sql = "select * from 印刷設定 where SEQ=1"
            Dim clsDB As New clsDB(sql)
            clsDB.pConn = cnn
            clsDB.read()
            ' A Null SHIKINZENTO falls back to True, the same default as a missing schema list.
            If Not (IsDBNull(clsDB.pTable.Rows(0)("SHIKINZENTO"))) Then
                mdl_ShikinZento = clsDB.pTable.Rows(0)("SHIKINZENTO")
            Else
                mdl_ShikinZento = True
            End If
        Else
            mdl_ShikinZento = True
        End If
    End Sub

    ''' <summary>
    ''' Creates an empty 銀行マスタ with SEQ as the primary key when the table is absent; no rows are
    ''' inserted.
    ''' </summary>
    Private Sub fncBankM(ByRef cnn As System.Data.OleDb.OleDbConnection)

        If Not (mdl_SchemaInfoTbl Is Nothing) AndAlso mdl_SchemaInfoTbl.Rows.Count > 0 Then
            ' A count of 0 means the table is missing; the column helpers below use > 0 instead,
            ' so they only alter tables that already exist.
            If mdl_SchemaInfoTbl.Select("TABLE_NAME = '銀行マスタ'").Count() = 0 Then
                Using cmd As New System.Data.OleDb.OleDbCommand
                    Dim updsqlstr As String

                    updsqlstr = "CREATE TABLE 銀行マスタ"
                    updsqlstr = updsqlstr & "(SEQ INTEGER PRIMARY KEY NOT NULL, "
                    updsqlstr = updsqlstr & "bankCD Text(5),"
                    updsqlstr = updsqlstr & "bankName Text(100),"
                    updsqlstr = updsqlstr & "bankKana Text(15),"
                    updsqlstr = updsqlstr & "shitenCD Text(4),"
                    updsqlstr = updsqlstr & "shitenName Text(100),"
                    updsqlstr = updsqlstr & "shitenKana Text(15)"
                    updsqlstr = updsqlstr & ")"
                    cmd.Connection = cnn
                    cmd.CommandText = updsqlstr
                    cmd.ExecuteNonQuery()
                End Using
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds any missing bank and account columns to an existing 同一通帳管理, one ALTER statement per
    ''' column. Running it again adds nothing.
    ''' </summary>
    Private Sub fncDouitsuKanriM(ByRef cnn As System.Data.OleDb.OleDbConnection)
        If Not (mdl_SchemaInfoTbl Is Nothing) AndAlso mdl_SchemaInfoTbl.Rows.Count > 0 Then
            If mdl_SchemaInfoTbl.Select("TABLE_NAME = '同一通帳管理'").Count() > 0 Then

                ' top 1 is enough: the result's column list reflects the table even when it
                ' returns no rows.
                Dim sql As String = "select top 1 * FROM 同一通帳管理"
                Dim clsDB As New clsDB(sql)
                clsDB.pConn = cnn
                clsDB.read()
                Dim tbl As DataTable = clsDB.pTable.Copy

                Using cmd As New System.Data.OleDb.OleDbCommand
                    cmd.Connection = cnn
                    Dim updsqlstr As String = "Alter TABLE 同一通帳管理 "
                    Dim updsqlstr2 As String = String.Empty

                    ' Each column is checked separately, so a table missing only some columns gets
                    ' just those.
                    If Not tbl.Columns.Contains("itakuCD") Then
                        updsqlstr2 = "ADD COLUMN itakuCD Text(10)"

                        fucNonQuery(cmd, updsqlstr & updsqlstr2)
                    End If

                    If Not tbl.Columns.Contains("bankCD") Then
                        updsqlstr2 = "ADD COLUMN bankCD Text(5)"
                        fucNonQuery(cmd, updsqlstr & updsqlstr2)
                    End If
                    If Not tbl.Columns.Contains("bankName") Then
                        updsqlstr2 = "ADD COLUMN bankName Text(100)"
                        fucNonQuery(cmd, updsqlstr & updsqlstr2)
                    End If
                    If Not tbl.Columns.Contains("bankKana") Then
                        updsqlstr2 = "ADD COLUMN bankKana Text(15)"
                        fucNonQuery(cmd, updsqlstr & updsqlstr2)
                    End If
                    If Not tbl.Columns.Contains("shitenCD") Then
                        updsqlstr2 = "ADD COLUMN shitenCD Text(4)"
                        fucNonQuery(cmd, updsqlstr & updsqlstr2)
                    End If
                    If Not tbl.Columns.Contains("shitenName") Then
                        updsqlstr2 = "ADD COLUMN shitenName Text(100)"
                        fucNonQuery(cmd, updsqlstr & updsqlstr2)
                    End If
                    If Not tbl.Columns.Contains("shitenKana") Then
                        updsqlstr2 = "ADD COLUMN shitenKana Text(15)"
                        fucNonQuery(cmd, updsqlstr & updsqlstr2)
                    End If
                    If Not tbl.Columns.Contains("kouzaType") Then
                        updsqlstr2 = "ADD COLUMN kouzaType Text(100)"
                        fucNonQuery(cmd, updsqlstr & updsqlstr2)
                    End If
                    If Not tbl.Columns.Contains("kouzaNo") Then
                        updsqlstr2 = "ADD COLUMN kouzaNo Text(8)"
                        fucNonQuery(cmd, updsqlstr & updsqlstr2)
                    End If
                    If Not tbl.Columns.Contains("irainin") Then
                        updsqlstr2 = "ADD COLUMN irainin Text(30)"
                        fucNonQuery(cmd, updsqlstr & updsqlstr2)
                    End If
                End Using

            End If
        End If
    End Sub
    ''' <summary>
    ''' Same column upgrade for 基本情報; the shitenCD branch runs its ALTER inline, which has the same
    ''' effect as fucNonQuery.
    ''' </summary>
    Private Sub fncKihon(ByRef cnn As System.Data.OleDb.OleDbConnection)
        Dim sql As String

        If Not (mdl_SchemaInfoTbl Is Nothing) AndAlso mdl_SchemaInfoTbl.Rows.Count > 0 Then
            If mdl_SchemaInfoTbl.Select("TABLE_NAME = '基本情報'").Count() > 0 Then
                sql = "select top 1 * from 基本情報"

                Dim clsDB As New clsDB(sql)
                clsDB.pConn = cnn
                clsDB.read()

                Dim tbl As DataTable = clsDB.pTable.Copy

                Using cmd As New System.Data.OleDb.OleDbCommand
                    cmd.Connection = cnn

                    Dim updsqlstr As String = "Alter TABLE 基本情報 "
                    Dim updsqlstr2 As String = String.Empty

                    If Not tbl.Columns.Contains("itakuCD") Then
                        updsqlstr2 = "ADD COLUMN itakuCD Text(10) "
                        fucNonQuery(cmd, updsqlstr & updsqlstr2)
                    End If

                    If Not tbl.Columns.Contains("bankCD") Then
                        updsqlstr2 = "ADD COLUMN bankCD Text(5)"
                        fucNonQuery(cmd, updsqlstr & updsqlstr2)
                    End If
                    If Not tbl.Columns.Contains("bankName") Then
                        updsqlstr2 = "ADD COLUMN bankName Text(100)"
                        fucNonQuery(cmd, updsqlstr & updsqlstr2)
                    End If
                    If Not tbl.Columns.Contains("bankKana") Then
                        updsqlstr2 = "ADD COLUMN bankKana Text(15)"
                        fucNonQuery(cmd, updsqlstr & updsqlstr2)
                    End If
                    If Not tbl.Columns.Contains("shitenCD") Then
                        updsqlstr2 = "ADD COLUMN shitenCD Text(4)"
                        cmd.Connection = cnn
                        cmd.CommandText = updsqlstr & updsqlstr2
                        cmd.ExecuteNonQuery()
                    End If
                    If Not tbl.Columns.Contains("shitenName") Then
                        updsqlstr2 = "ADD COLUMN shitenName Text(100)"
                        fucNonQuery(cmd, updsqlstr & updsqlstr2)
                    End If
                    If Not tbl.Columns.Contains("shitenKana") Then
                        updsqlstr2 = "ADD COLUMN shitenKana Text(15)"
                        fucNonQuery(cmd, updsqlstr & updsqlstr2)
                    End If
                    If Not tbl.Columns.Contains("kouzaType") Then
                        updsqlstr2 = "ADD COLUMN kouzaType Text(100)"
                        fucNonQuery(cmd, updsqlstr & updsqlstr2)
                    End If
                    If Not tbl.Columns.Contains("kouzaNo") Then
                        updsqlstr2 = "ADD COLUMN kouzaNo Text(8)"
                        fucNonQuery(cmd, updsqlstr & updsqlstr2)
                    End If
                    If Not tbl.Columns.Contains("irainin") Then
                        updsqlstr2 = "ADD COLUMN irainin Text(30)"
                        fucNonQuery(cmd, updsqlstr & updsqlstr2)
                    End If
                End Using

            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds missing bank, account, payee name and fee-burden columns to 支払先マスタ. Then, on every run,
    ''' it sets Tesuuryofutan to '当方' wherever it is Null or empty.
    ''' </summary>
    Private Sub fncShiharai(ByRef cnn As System.Data.OleDb.OleDbConnection)
        Dim sql As String

        If Not (mdl_SchemaInfoTbl Is Nothing) AndAlso mdl_SchemaInfoTbl.Rows.Count > 0 Then
            If mdl_SchemaInfoTbl.Select("TABLE_NAME = '支払先マスタ'").Count() > 0 Then
                sql = "select top 1 * from 支払先マスタ"

                Dim clsDB As New clsDB(sql)
                clsDB.pConn = cnn
                clsDB.read()

                Dim tbl As DataTable = clsDB.pTable.Copy

                Using cmd As New System.Data.OleDb.OleDbCommand
                    cmd.Connection = cnn

                    Dim updsqlstr As String = "Alter TABLE 支払先マスタ "
                    Dim updsqlstr2 As String = String.Empty

                    If Not tbl.Columns.Contains("bankCD") Then
                        updsqlstr2 = "ADD COLUMN bankCD Text(5)"
                        fucNonQuery(cmd, updsqlstr & updsqlstr2)
                    End If

                    If Not tbl.Columns.Contains("bankName") Then
                        updsqlstr2 = "ADD COLUMN bankName Text(100)"
                        fucNonQuery(cmd, updsqlstr & updsqlstr2)
                    End If

                    If Not tbl.Columns.Contains("bankKana") Then
                        updsqlstr2 = "ADD COLUMN bankKana Text(15)"
                        fucNonQuery(cmd, updsqlstr & updsqlstr2)
                    End If

                    If Not tbl.Columns.Contains("shitenCD") Then
                        updsqlstr2 = "ADD COLUMN shitenCD Text(4)"
                        fucNonQuery(cmd, updsqlstr & updsqlstr2)
                    End If

                    If Not tbl.Columns.Contains("shitenName") Then
                        updsqlstr2 = "ADD COLUMN shitenName Text(100)"
                        fucNonQuery(cmd, updsqlstr & updsqlstr2)
                    End If

                    If Not tbl.Columns.Contains("shitenKana") Then
                        updsqlstr2 = "ADD COLUMN shitenKana Text(15)"
                        fucNonQuery(cmd, updsqlstr & updsqlstr2)
                    End If

                    If Not tbl.Columns.Contains("kouzaType") Then
                        updsqlstr2 = "ADD COLUMN kouzaType Text(100)"
                        fucNonQuery(cmd, updsqlstr & updsqlstr2)
                    End If

                    If Not tbl.Columns.Contains("kouzaNo") Then
                        updsqlstr2 = "ADD COLUMN kouzaNo Text(8)"
                        fucNonQuery(cmd, updsqlstr & updsqlstr2)
                    End If

                    If Not tbl.Columns.Contains("shiharaisakiName") Then
                        updsqlstr2 = "ADD COLUMN shiharaisakiName Text(30)"
                        fucNonQuery(cmd, updsqlstr & updsqlstr2)
                    End If

                    If Not tbl.Columns.Contains("Tesuuryofutan") Then
                        updsqlstr2 = "ADD COLUMN Tesuuryofutan Text(10)"
                        fucNonQuery(cmd, updsqlstr & updsqlstr2)
                    End If
                    ' This update runs whether or not the column was just added, so blank values
                    ' entered later are also filled on the next upgrade pass.
                    updsqlstr2 = " update 支払先マスタ set Tesuuryofutan='当方'"
                    updsqlstr2 = updsqlstr2 & " where 支払先コード in ( select 支払先コード from 支払先マスタ where Tesuuryofutan is null  or Tesuuryofutan='')"
                    fucNonQuery(cmd, updsqlstr2)
                End Using

            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds the 摘要2 column as Text(44) to 会計管理 when it is missing.
    ''' </summary>
    Private Sub fncKaikeiKanri(ByRef cnn As System.Data.OleDb.OleDbConnection)

        If Not (mdl_SchemaInfoTbl Is Nothing) AndAlso mdl_SchemaInfoTbl.Rows.Count > 0 Then
            If mdl_SchemaInfoTbl.Select("TABLE_NAME = '会計管理'").Count() > 0 Then


                Dim sql As String = "select top 1 * from 会計管理"
                Dim clsDB As New clsDB(sql)
                clsDB.pConn = cnn

                clsDB.read()
                Dim tbl As DataTable = clsDB.pTable.Copy

                Using cmd As New System.Data.OleDb.OleDbCommand
                    cmd.Connection = cnn

                    Dim updsqlstr As String = "Alter TABLE 会計管理 "
                    Dim updsqlstr2 As String = String.Empty

                    If Not tbl.Columns.Contains("摘要2") Then
                        updsqlstr2 = "ADD COLUMN 摘要2 Text(44)"
                        fucNonQuery(cmd, updsqlstr & updsqlstr2)
                    End If
                End Using

            End If
        End If
    End Sub
    ''' <summary>
    ''' Local-database counterpart: adds 摘要Ｓ2 to wk調書, checked against mdl_SchemaInfoTblLocal.
    ''' </summary>
    Private Sub fncWkChosho(ByRef cnn As System.Data.OleDb.OleDbConnection)

        If Not (mdl_SchemaInfoTblLocal Is Nothing) AndAlso mdl_SchemaInfoTblLocal.Rows.Count > 0 Then
            If mdl_SchemaInfoTblLocal.Select("TABLE_NAME = 'wk調書'").Count() > 0 Then


                Dim sql As String = "select top 1 * from wk調書"
                Dim clsDB As New clsDB(sql)
                clsDB.pConn = cnn

                clsDB.read()
                Dim tbl As DataTable = clsDB.pTable.Copy

                Using cmd As New System.Data.OleDb.OleDbCommand
                    cmd.Connection = cnn

                    Dim updsqlstr As String = "Alter TABLE wk調書 "
                    Dim updsqlstr2 As String = String.Empty

                    If Not tbl.Columns.Contains("摘要Ｓ2") Then
                        updsqlstr2 = "ADD COLUMN 摘要Ｓ2 Text(44)"
                        fucNonQuery(cmd, updsqlstr & updsqlstr2)
                    End If
                End Using

            End If
        End If
    End Sub

#End Region

#Region "使用していない"
    ''' <summary>
    ''' Creates 振込ヘッダー with SEQ as the primary key when the main schema list lacks it.
    ''' </summary>
    Private Sub fncCreateTblFurikomiHeader(ByRef cnn As System.Data.OleDb.OleDbConnection)

        If Not (mdl_SchemaInfoTbl Is Nothing) AndAlso mdl_SchemaInfoTbl.Rows.Count > 0 Then
            If mdl_SchemaInfoTbl.Select("TABLE_NAME = '振込ヘッダー'").Count() = 0 Then
                Using cmd As New System.Data.OleDb.OleDbCommand
                    Dim updsqlstr As String

                    ''作成
                    updsqlstr = "CREATE TABLE 振込ヘッダー"
                    updsqlstr = updsqlstr & "(SEQ Long PRIMARY KEY NOT NULL "
                    updsqlstr = updsqlstr & ",itakuCD Text(10)"
                    updsqlstr = updsqlstr & ",irainin Text(40)"
                    updsqlstr = updsqlstr & ",furikomibi Date"

                    updsqlstr = updsqlstr & ",bankCD Text(5)"
                    updsqlstr = updsqlstr & ",bankKana Text(15)"
                    updsqlstr = updsqlstr & ",shitenCD Text(4)"
                    updsqlstr = updsqlstr & ",shitenKana Text(15)"
                    updsqlstr = updsqlstr & ",kouzaType Text(100)"
                    updsqlstr = updsqlstr & ",kouzaNo Text(8)"
                    updsqlstr = updsqlstr & ")"
                    cmd.Connection = cnn
                    cmd.CommandText = updsqlstr
                    cmd.ExecuteNonQuery()
                End Using
            End If
        End If
    End Sub

    ''' <summary>
    ''' Creates 振込明細 with SEQ as the primary key when the main schema list lacks it.
    ''' </summary>
    Private Sub fncFurikomiDetails(ByRef cnn As System.Data.OleDb.OleDbConnection)
        If Not (mdl_SchemaInfoTbl Is Nothing) AndAlso mdl_SchemaInfoTbl.Rows.Count > 0 Then
            If mdl_SchemaInfoTbl.Select("TABLE_NAME = '振込明細'").Count() = 0 Then
                Using cmd As New System.Data.OleDb.OleDbCommand
                    Dim updsqlstr As String

                    ''作成
                    updsqlstr = "CREATE TABLE 振込明細"
                    updsqlstr = updsqlstr & "(SEQ Long PRIMARY KEY NOT NULL "
                    updsqlstr = updsqlstr & ",bankCD Text(5)"
                    updsqlstr = updsqlstr & ",bankKana Text(15)"
                    updsqlstr = updsqlstr & ",shitenCD Text(4)"
                    updsqlstr = updsqlstr & ",shitenKana Text(15)"

                    updsqlstr = updsqlstr & ",kouzaType Text(100)"
                    updsqlstr = updsqlstr & ",kouzaNo Text(8)"

                    updsqlstr = updsqlstr & ",uketoriName Text(15)"
                    updsqlstr = updsqlstr & ",furikomiKingaku CURRENCY "

                    updsqlstr = updsqlstr & ",HeaderSEQ Long"

                    updsqlstr = updsqlstr & ")"

                    cmd.Connection = cnn
                    cmd.CommandText = updsqlstr
                    cmd.ExecuteNonQuery()
                End Using
            End If
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Creates an empty 振込データ when it is absent. The To columns hold the receiving account and the
    ''' From columns hold the sending account; no rows are inserted.
    ''' </summary>
    Private Sub fncFurikomiData(ByRef cnn As System.Data.OleDb.OleDbConnection)
        If Not (mdl_SchemaInfoTbl Is Nothing) AndAlso mdl_SchemaInfoTbl.Rows.Count > 0 Then
            If mdl_SchemaInfoTbl.Select("TABLE_NAME = '振込データ'").Count() = 0 Then
                Using cmd As New System.Data.OleDb.OleDbCommand
                    Dim updsqlstr As String

                    ''作成
                    updsqlstr = "CREATE TABLE 振込データ"
                    updsqlstr = updsqlstr & "(SEQ Long PRIMARY KEY NOT NULL "
                    updsqlstr = updsqlstr & ",selectChk bit"
                    updsqlstr = updsqlstr & ",kou Text(20)"
                    updsqlstr = updsqlstr & ",shiharaisaki Text(100)"
                    updsqlstr = updsqlstr & ",sisyutsugaku CURRENCY"
                    updsqlstr = updsqlstr & ",Tesuuryou CURRENCY"
                    updsqlstr = updsqlstr & ",furikomiKingaku CURRENCY"

                    ''受取口座
                    updsqlstr = updsqlstr & ",TobankCD Text(5)"
                    updsqlstr = updsqlstr & ",TobankName Text(100)"
                    updsqlstr = updsqlstr & ",TobankKana Text(15)"
                    updsqlstr = updsqlstr & ",ToshitenCD Text(4)"
                    updsqlstr = updsqlstr & ",ToshitenName Text(100)"
                    updsqlstr = updsqlstr & ",ToshitenKana Text(15)"

                    updsqlstr = updsqlstr & ",TokouzaType Text(100)"
                    updsqlstr = updsqlstr & ",TokouzaNo Text(8)"
                    updsqlstr = updsqlstr & ",ToshiharaisakiName Text(30)"
                    updsqlstr = updsqlstr & ",Tesuuryofutan Text(10)"

                    ''依頼人
                    updsqlstr = updsqlstr & ",FrombankCD Text(5)"
                    updsqlstr = updsqlstr & ",FrombankName Text(100)"
                    updsqlstr = updsqlstr & ",FrombankKana Text(15)"
                    updsqlstr = updsqlstr & ",FromshitenCD Text(4)"
                    updsqlstr = updsqlstr & ",FromshitenName Text(100)"
                    updsqlstr = updsqlstr & ",FromshitenKana Text(15)"

                    updsqlstr = updsqlstr & ",FromkouzaType Text(100)"
                    updsqlstr = updsqlstr & ",FromkouzaNo Text(8)"
                    updsqlstr = updsqlstr & ",FromshiharaisakiName Text(30)"
                    updsqlstr = updsqlstr & ",FromitakuCD Text(10)"
                    updsqlstr = updsqlstr & ",Fromirainin Text(40)"


                    updsqlstr = updsqlstr & ",Furikomiyoteibi Date"
                    updsqlstr = updsqlstr & ",CreateDate Date"
                    updsqlstr = updsqlstr & ",GSEQ long"

                    updsqlstr = updsqlstr & ",kouzaKbn Text(10)"

                    updsqlstr = updsqlstr & ")"

                    cmd.Connection = cnn
                    cmd.CommandText = updsqlstr
                    cmd.ExecuteNonQuery()
                End Using
            End If
        End If
    End Sub
    ''' <summary>
    ''' Creates 手数料マスタ when it is absent and seeds it with one row: SEQ 1 and the six amounts in
    ''' column order.
    ''' </summary>
    Private Sub fncTesuuryouM(ByRef cnn As System.Data.OleDb.OleDbConnection)

        If Not (mdl_SchemaInfoTbl Is Nothing) AndAlso mdl_SchemaInfoTbl.Rows.Count > 0 Then
            If mdl_SchemaInfoTbl.Select("TABLE_NAME = '手数料マスタ'").Count() = 0 Then
                Using cmd As New System.Data.OleDb.OleDbCommand
                    Dim updsqlstr As String

                    updsqlstr = "CREATE TABLE 手数料マスタ"
                    updsqlstr = updsqlstr & "(SEQ Long PRIMARY KEY NOT NULL "
                    updsqlstr = updsqlstr & ",同一店内30000円未満 CURRENCY"
                    updsqlstr = updsqlstr & ",同一店内30000円以上 CURRENCY"
                    updsqlstr = updsqlstr & ",当行他本支店30000円未満 CURRENCY"
                    updsqlstr = updsqlstr & ",当行他本支店30000円以上 CURRENCY"
                    updsqlstr = updsqlstr & ",他行30000円未満 CURRENCY"
                    updsqlstr = updsqlstr & ",他行30000円以上 CURRENCY"
                    updsqlstr = updsqlstr & ")"
                    cmd.Connection = cnn
                    cmd.CommandText = updsqlstr
                    cmd.ExecuteNonQuery()

                    ' The VALUES list is positional, so its seven values must follow the column
                    ' order in the CREATE statement above.
                    Dim insertsql As String = "insert into 手数料マスタ values(1, 0,0,110,330,440,660)"
                    cmd.CommandText = insertsql
                    cmd.ExecuteNonQuery()
                End Using
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs one statement on the shared command; exceptions propagate to fncColumnsAdd's Catch.
    ''' </summary>
    Private Sub fucNonQuery(ByRef comma As System.Data.OleDb.OleDbCommand, ByVal updsqlstr As String)
        comma.CommandText = updsqlstr
        comma.ExecuteNonQuery()
    End Sub
    ''' <summary>
    '''半角カタカナ判定
    ''' </summary>
    ''' <param name="target"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function fncIsHalfKatakana(ByVal target As String) As Boolean
        ' Matches only non-empty strings made entirely of half-width katakana (ｦ to ﾟ, including
        ' sound marks), digits, uppercase A-Z, space, hyphen, parentheses, period and slash. "ﾃｽﾄ
        ' 01" passes; "ﾃｽﾄa" and "" fail.
        Dim reg As New Regex("^[ｦ-ﾟ0-9A-Z \-()./]+$")
        Return reg.IsMatch(target)
    End Function


    ''' <summary>
    ''' Sqlインジェクション対策のため、文字列のシングルクォートをエスケープする。
    ''' </summary>
    ''' <param name="val"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function fncSqlEescape(ByVal val As String) As String
        ' Wraps the value in single quotes and doubles any inner ones: ab'c becomes 'ab''c'.
        ' Callers pass ToString results, so DBNull arrives as "" and becomes ''.
        Return "'" & val.Replace("'", "''") & "'"
    End Function

    ''' <summary>
    ''' 桁数分の0を生成した文字列を返却する
    ''' </summary>
    ''' <param name="num"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function fncZero(ByVal num As Integer) As String
        ' A zero or negative count gives "", and 3 gives "000".
        If num <= 0 Then
            Return ""
        Else
            Dim retStr As String = String.Empty
            For i As Integer = 0 To num - 1
                retStr = retStr & "0"
            Next
            Return retStr
        End If
    End Function

    ''' <summary>
    ''' 数値までの0埋めを行う
    ''' </summary>
    ''' <param name="leftOrRight"></param>
    ''' <param name="str"></param>
    ''' <param name="num"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function fncZeroLeftOrRight(ByVal leftOrRight As LeftRightEnum, ByVal str As String, ByVal num As Integer) As String
        ' Pads with zeros and then cuts to exactly num characters. With "123" and 5, Right gives
        ' "00123" and Left gives "12300". With "1234567" and 5, Right keeps the last five
        ' ("34567") and Left the first five ("12345").
        If num <= 0 Then
            Return ""
        Else
            Dim zeroStr As String = fncZero(num)
            Dim retStr As String = String.Empty

            ' VB & treats a Nothing str as "", so a Nothing input yields num zeros.
            If leftOrRight = LeftRightEnum.Left Then
                retStr = Left(str & zeroStr, num)
            Else
                retStr = Right(zeroStr & str, num)
            End If
            Return retStr
        End If
    End Function


    ''' <summary>
    ''' 半角スペース(桁数分)を生成した文字列を返却する
    ''' </summary>
    ''' <param name="num"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function fncHalfBlank(ByVal num As Integer)
        ' A zero or negative count gives ""; otherwise the result is num half-width spaces.
        If num <= 0 Then
            Return ""
        Else
            Dim retStr As String = String.Empty
            For i As Integer = 0 To num - 1
                retStr = retStr & " "
            Next
            Return retStr
        End If
    End Function

    ''' <summary>
    ''' Sets the control's protected DoubleBuffered property through reflection, since it cannot be
    ''' set from outside the control. The call is late-bound, so a failure shows up only at run
    ''' time.
    ''' </summary>
    Public Sub fncEnableDoubleBuffering(ByRef control As System.Windows.Forms.Control)
        control.GetType().InvokeMember("DoubleBuffered", _
            System.Reflection.BindingFlags.Instance Or _
            System.Reflection.BindingFlags.NonPublic Or _
            System.Reflection.BindingFlags.SetProperty, _
            Nothing, control, New Object() {True})
    End Sub

    ''' <summary>
    ''' Keeps year and month, drops any time of day, and uses DaysInMonth so leap years are handled:
    ''' 2024-02-10 gives 2024-02-29.
    ''' </summary>
    Public Function GetLastDayOfTheMonth(ByVal pDate As Date) As Date
        Return New Date(pDate.Year, pDate.Month, Date.DaysInMonth(pDate.Year, pDate.Month))
    End Function
End Module
