' Imports accounting data for the year mdl_西暦開始年 + mdl_nendo from two Shift_JIS CSV files: master
' rows for 会計科目マスタ and ledger rows for 会計管理. The read button parses the files into WTblMs and
' WTblDt, keeping only rows of that year, shows the master rows in DgvEx2 through the DvTbl view
' and fills CmbKaikei with one entry per run of the same 項. The import button checks the chosen
' code against 同一通帳管理, 会計科目マスタ and 会計管理 and can replace the leading code digit. It then writes
' master, 同一通帳管理 and ledger rows through clsDB. DgvEx1 lists the codes already in 同一通帳管理 for the
' year, and HyoujiDou reloads it after each import or delete.
Imports System.Data.OleDb
Imports System.IO
Public Class frmCsvIn

    ''' <summary>
    ''' Holds whichever clsDB was created last, because every query helper in this form replaces it;
    ''' Button4_Click sets pTable on the instance it just read and then calls update on that same
    ''' instance, so no helper may run between the read and the update.
    ''' </summary>
    Dim wdb As clsDB
    Dim wTbl As New DataTable

    ''' <summary>
    ''' CSV master rows for the import year, filled by KaikeiKamokuM_CsvRead; DvTbl, the combo
    ''' entries and the code collision check in Button4_Click all read from it.
    ''' </summary>
    Dim WTblMs As New DataTable
    ''' <summary>
    ''' Codes already in 同一通帳管理 for the import year, loaded by HyoujiDou and bound to DgvEx1; the 全て
    ''' import is refused if the CSV contains any of them.
    ''' </summary>
    Dim WTblMsOrg As New DataTable
    ''' <summary>
    ''' Master rows being written; WTblMsAddDo below is built from it with one 同一通帳管理 row per run of
    ''' equal 項１.
    ''' </summary>
    Dim WTblMsAdd As New DataTable
    Dim WTblMsAddDo As New DataTable

    ''' <summary>
    ''' CSV ledger rows for the import year, with SEQ numbered from 1 in file order; WTblDtAdd holds
    ''' the copies actually written, renumbered after the table's current maximum SEQ.
    ''' </summary>
    Dim WTblDt As New DataTable
    Dim WTblDtAdd As New DataTable

    ''' <summary>
    ''' Filtered view over WTblMs that is bound to DgvEx2; CmbKaikei_SelectedIndexChanged rebuilds
    ''' it, and its visible rows are exactly the master rows Button4_Click writes.
    ''' </summary>
    Dim DvTbl As DataView
    ''' <summary>
    ''' Reused with a new RowFilter for each existing code during the 全て collision check.
    ''' </summary>
    Dim DvTblCk As DataView
    Dim DvTblDt As DataView

    ''' <summary>
    ''' Shows the year and era from mdl_nendo and mdl_gengo as read-only values and points the
    ''' folder at the desktop. Both-files mode is the default, and the code-change controls stay off
    ''' until a single 項 is chosen. Finally the existing code list is loaded into DgvEx1.
    ''' </summary>
    Private Sub frmCsvIn_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        '年度設定
        Tx取込年度.Text = ""
        Tx取込年度.Text = mdl_nendo
        Tx取込年度.ReadOnly = True

        Lbl和暦.Text = ""
        Lbl和暦.Text = mdl_gengo

        'データファイル 多分デスクトップ入れるやうな
        TxFilePath.Text = ""
        TxFilePath.Text = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

        Rbo1.Checked = True

        ChkCodeChenge.Checked = False
        ChkCodeChenge.Enabled = False
        GboCodeChenge.Enabled = False

        TxFileCount1.Text = ""
        TxFileCount1.ReadOnly = True
        TxFileCount2.Text = ""
        TxFileCount2.ReadOnly = True

        '選択方法　一行ずつ
        DgvEx1.SelectionMode = DataGridViewSelectionMode.FullRowSelect

        '自動サイズ設定
        DgvEx1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells

        '同一通帳管理一覧表示
        Call HyoujiDou()

        Me.Refresh()

    End Sub

    ''' <summary>
    ''' Reads the CSV files named in TxFileName1 and TxFileName2 from the folder in TxFilePath,
    ''' according to the selected mode.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click

        ' Cleared first because KaikeiKamokuM_CsvRead appends to the combo; without this a second
        ' read would repeat the entries.
        CmbKaikei.Items.Clear()

        '会計科目マスタとパス
        Dim KSPath As String = System.IO.Path.Combine(TxFilePath.Text, TxFileName1.Text)

        '会計収支とパス
        Dim KKSPath As String = System.IO.Path.Combine(TxFilePath.Text, TxFileName2.Text)

        '両方ラヂオチェック
        If Rbo1.Checked = True Then

            ' Both files must exist in this mode; the master file fills DgvEx2 and CmbKaikei,
            ' while the ledger file fills only WTblDt and its count.
            If File.Exists(KSPath) And File.Exists(KKSPath) Then

                '会計科目マスタリード
                Call KaikeiKamokuM_CsvRead(KSPath)

                '会計管理リード
                Call KaikeiKanriD_CsvRead(KKSPath)

            Else

                ' Clearing before the message empties WTblMs and WTblDt, so a following import
                ' stops at the empty-grid check.
                Call dgv2GamenClear()
                MsgBox("CSVデータファイルがありません。" & vbLf & _
                       "CSVデータ・フォルダパスを確認して下さい。", MsgBoxStyle.Information, "確認")
                Exit Sub

            End If

        End If

        '片方チェック
        If Rbo2.Checked = True Then

            ' Master-only mode reads just the first file; the ledger CSV is not touched.
            If File.Exists(KSPath) Then

                '会計科目マスタリード
                Call KaikeiKamokuM_CsvRead(KSPath)

            Else
                Call dgv2GamenClear()
                MsgBox("CSVデータファイルがありません。" & vbLf & _
                       "CSVデータ・フォルダパスを確認して下さい。", MsgBoxStyle.Information, "確認")
                Exit Sub

            End If

        End If


    End Sub

    '終わる
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' Only an OK result changes TxFilePath; cancelling keeps the previous folder.
    ''' </summary>
    Private Sub btnSel_Click(sender As System.Object, e As System.EventArgs) Handles btnSel.Click
        'フォルダーを選択するダイアログを作成する
        Dim fbd As New System.Windows.Forms.FolderBrowserDialog

        'ダイアログの説明文を指定する
        fbd.Description = "フォルダを指定してください。"
        'ルートフォルダをSpecialFolder列挙体で指定する
        fbd.RootFolder = Environment.SpecialFolder.Desktop

        '新しいフォルダを作成する
        fbd.ShowNewFolderButton = True

        'ダイアログを表示する
        If fbd.ShowDialog(Me) = DialogResult.OK Then
            '選択されたフォルダを取得する
            TxFilePath.Text = fbd.SelectedPath
        End If

    End Sub

#Region "CSVデータ読込"

    '会計科目マスタリード
    Private Function KaikeiKamokuM_CsvRead(ByVal pFilePath As String) As Boolean

        ' Parses the master CSV into WTblMs, binds it to DgvEx2 and rebuilds CmbKaikei; returns
        ' False only for the three not-found cases caught below.
        Try

            Dim FPath As String = New String(pFilePath)

            ' The file is decoded as Shift_JIS, and each line is split on every comma with no
            ' quote handling, so a field containing a comma moves all later fields.
            Using sr As StreamReader = New StreamReader( _
                             System.IO.Path.Combine(New String() {FPath.ToString}), _
                             System.Text.Encoding.GetEncoding("shift_jis"))

                'フィールド有りで書込
                Using conn As New OleDbConnection()

                    Dim wSQL As String

                    '会計科目マスタ
                    wSQL = "SELECT * FROM 会計科目マスタ WHERE 年度=-1000"
                    ' The read gives a table with the 会計科目マスタ columns, and WTblMs is a copy of it,
                    ' so each CSV string is converted to that column's type when assigned.
                    wdb = New clsDB(wSQL)

                    '接続文字列のセット
                    conn.ConnectionString = mdl_conn
                    wdb.pConn = conn

                    '読み込み
                    wdb.read()

                    'データセット用にコピー保存
                    WTblMs = wdb.pTable.Copy

                    While sr.Peek() > -1

                        Dim line As String = sr.ReadLine()

                        Dim splitLine() As String
                        splitLine = line.Split(",")

                        ' A line whose first field is 開始月 is the header and is skipped; every
                        ' other line is read by position from field 0 to field 10, so it needs at
                        ' least 11 fields.
                        If splitLine(0) = "開始月" Then
                        Else

                            Dim Rows As DataRow = WTblMs.NewRow

                            '開始月
                            Rows("開始月") = splitLine(0)

                            '会計名コード
                            Rows("会計名コード") = splitLine(1)

                            '会計名
                            Rows("会計名") = splitLine(2)

                            '項
                            Rows("項") = splitLine(3)

                            '目
                            Rows("目") = splitLine(4)

                            '節
                            Rows("節") = splitLine(5)

                            '収支
                            Rows("収支") = splitLine(6)

                            '同一通帳管理
                            Rows("同一通帳管理") = splitLine(7)

                            '備考
                            Rows("備考") = splitLine(8)

                            '項１
                            Rows("項１") = splitLine(9)

                            '年度
                            Rows("年度") = splitLine(10)

                            ' Rows of any other year are built but never added, so WTblMs ends up
                            ' holding only rows whose 年度 equals mdl_西暦開始年 + mdl_nendo.
                            If Rows("年度") = mdl_西暦開始年 + mdl_nendo Then
                                WTblMs.Rows.Add(Rows)
                            End If

                        End If

                    End While


                    DvTbl = New DataView(WTblMs)

                    DgvEx2.DataSource = DvTbl

                    DgvEx2.Columns(2).Visible = False '会計名は見せない
                    DgvEx2.Columns(0).Visible = False '開始月見せない

                    Dim HkoD As String
                    HkoD = ""

                    ' Entry 0 is 全て; its prefix 0 is what makes the import take every row and run
                    ' the collision check.
                    CmbKaikei.Items.Add("0:全て")

                    For i As Integer = 0 To WTblMs.Rows.Count - 1

                        ' An entry is added each time 項 differs from the previous row, so only
                        ' consecutive repeats are merged: 項 values A, A, B, A give entries A, B
                        ' and A again. Each entry reads 項１:項, and the text before the colon is
                        ' used as the code everywhere else.
                        If HkoD <> WTblMs.Rows(i)("項").ToString Then
                            CmbKaikei.Items.Add(WTblMs.Rows(i)("項１").ToString & ":" & WTblMs.Rows(i)("項").ToString)
                        End If

                        HkoD = WTblMs.Rows(i)("項").ToString

                    Next

                    '件数表示
                    TxFileCount1.Text = WTblMs.Rows.Count & " 件"

                    TxFileCount1.Refresh()

                    DgvEx2.Refresh()

                    ' Setting index 0 raises CmbKaikei_SelectedIndexChanged, which rebuilds DvTbl
                    ' with no filter and rebinds DgvEx2.
                    CmbKaikei.SelectedIndex = 0

                    ' Zero matching rows is only reported; the function still returns True.
                    If WTblMs.Rows.Count = 0 Then

                        MsgBox("読込ＣＳＶデータに取込対象年度のデータはありませんでした。" & vbLf, _
                               MsgBoxStyle.Information, "確認")

                    End If

                End Using

            End Using

            Return True

        Catch ex As DriveNotFoundException

            ' Only these three I/O exceptions are handled; any other exception thrown in the Try
            ' leaves the method.
            MsgBox(TxFilePath.Text & vbLf & vbLf & "ドライブが見つかりませんでした。", MsgBoxStyle.Information, "確認")

            Return False

        Catch ex As DirectoryNotFoundException

            MsgBox(TxFilePath.Text & vbLf & vbLf & "ディレクトリが見つかりませんでした。", MsgBoxStyle.Information, "確認")

            Return False

        Catch ex As FileNotFoundException

            MsgBox(TxFilePath.Text & TxFileName1.Text & vbLf & vbLf & "ファイルが見つかりませんでした。", MsgBoxStyle.Information, "確認")

            Return False

        End Try

    End Function

    '会計管理データファイルをリード
    Private Function KaikeiKanriD_CsvRead(ByVal pFilePath As String) As Boolean

        '会計管理
        Try

            ' Parses the ledger CSV into WTblDt using the 会計管理 column layout; only the count box
            ' is updated, and nothing is bound to a grid.
            Dim FPath As String = New String(pFilePath)

            Using sr As StreamReader = New StreamReader( _
                             System.IO.Path.Combine(New String() {FPath.ToString}), _
                             System.Text.Encoding.GetEncoding("shift_jis"))

                'フィールド有りで書込
                Using conn As New OleDbConnection()

                    Dim wSQL As String

                    '会計管理
                    wSQL = "SELECT * FROM 会計管理 WHERE 年度=-1000"
                    wdb = New clsDB(wSQL)

                    '接続文字列のセット
                    conn.ConnectionString = mdl_conn
                    wdb.pConn = conn

                    '読み込み
                    wdb.read()

                    'データセット用にコピー保存
                    WTblDt = wdb.pTable.Copy

                    ' The counter advances only for rows kept for the import year, so WTblDt holds
                    ' SEQ values 1, 2, 3 with no gaps even when other-year lines sit between them.
                    Dim SEQ As Long = 0

                    While sr.Peek() > -1

                        Dim line As String = sr.ReadLine()
                        Dim splitLine() As String
                        splitLine = line.Split(",")

                        ' At least 29 fields are required. Field 16 is skipped, and SEQ is
                        ' assigned here instead.
                        If splitLine(0) = "年度" Then
                        Else

                            Dim Rows As DataRow = WTblDt.NewRow

                            '年度 データはValueに保存はできない・エラーになる
                            Rows("年度") = splitLine(0)

                            '年月日
                            Rows("年月日") = splitLine(1)
                            '選択部（会計名コード）
                            Rows("会計名コード") = splitLine(2)
                            '支出調書
                            Rows("支出調書") = splitLine(3)
                            '摘要
                            Rows("摘要") = splitLine(4)
                            '支払先
                            Rows("支払先") = splitLine(5)
                            '予算額
                            Rows("予算額") = splitLine(6)
                            '収入額
                            Rows("収入額") = splitLine(7)
                            '支出額
                            Rows("支出額") = splitLine(8)
                            '予算残額
                            Rows("予算残額") = splitLine(9)
                            '通帳残額
                            Rows("通帳残額") = splitLine(10)
                            '当初予算
                            Rows("当初予算") = splitLine(11)
                            '増減予算
                            Rows("増減予算") = splitLine(12)
                            '同一通帳管理
                            Rows("同一通帳管理") = splitLine(13)
                            '前年度予算額
                            Rows("前年度予算額") = splitLine(14)
                            '比較増減
                            Rows("比較増減") = splitLine(15)
                            '17は表に出ない予算取込フラグ / 固定値のみ　215.07.08 現在
                            Rows("予算取込フラグ") = splitLine(17)
                            '会計コード左１桁
                            Rows("収支") = splitLine(18)
                            '項
                            Rows("項") = splitLine(19)
                            '目
                            Rows("目") = splitLine(20)
                            '節
                            Rows("節") = splitLine(21)
                            '年
                            Rows("年") = splitLine(22)
                            '月
                            Rows("月") = splitLine(23)
                            '日
                            Rows("日") = splitLine(24)
                            '元号
                            Rows("元号") = splitLine(25)
                            '26は表に出ない伝番 / 今のところ融通は効きません
                            Rows("伝番") = splitLine(26)
                            '西暦年度
                            Rows("西暦年度") = splitLine(27)
                            Rows("摘要2") = splitLine(28)

                            '年度
                            If Rows("西暦年度") = mdl_西暦開始年 + mdl_nendo Then

                                ' The year test for ledger rows uses 西暦年度 from field 27, not 年度
                                ' from field 0.
                                SEQ = SEQ + 1

                                'SEQ
                                Rows("SEQ") = SEQ

                                WTblDt.Rows.Add(Rows)

                            End If

                        End If

                    End While

                End Using

            End Using

            '件数表示
            TxFileCount2.Text = WTblDt.Rows.Count & " 件"

            TxFileCount2.Refresh()

            Return True

        Catch ex As DriveNotFoundException

            MsgBox(TxFilePath.Text & vbLf & vbLf & "ドライブが見つかりませんでした。", MsgBoxStyle.Information, "確認")

            Return False

        Catch ex As DirectoryNotFoundException

            MsgBox(TxFilePath.Text & vbLf & vbLf & "ディレクトリが見つかりませんでした。", MsgBoxStyle.Information, "確認")

            Return False

        Catch ex As FileNotFoundException

            MsgBox(TxFilePath.Text & TxFileName1.Text & vbLf & vbLf & "ファイルが見つかりませんでした。", MsgBoxStyle.Information, "確認")

            Return False

        End Try

    End Function

    ''' <summary>
    ''' Runs the given SQL through a new clsDB on a fresh connection and returns the table that read
    ''' filled, which is also kept in wTbl.
    ''' </summary>
    Private Function TblDataGet(ByVal Psql As String) As DataTable

        wdb = New clsDB(Psql)
        Using conn As New OleDbConnection()

            '接続文字列のセット
            conn.ConnectionString = mdl_conn
            wdb.pConn = conn

            '読込
            wdb.read()

            wTbl = wdb.pTable

            Return wTbl

        End Using

    End Function

#End Region

    ''' <summary>
    ''' Deletes the code selected in DgvEx1 for the import year from three tables on one open
    ''' connection: 会計科目マスタ and 同一通帳管理 by 項１, and 会計管理 by the first character of 会計名コード. Nothing
    ''' happens when the list is empty.
    ''' </summary>
    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click

        If DgvEx1.Rows.Count = 0 Then

            Exit Sub

        End If

        Dim result As MsgBoxResult = _
            MsgBox("会計「" & DgvEx1.CurrentRow.Cells("項").Value.ToString & "」を削除します。" & vbLf _
                   & "（関連する同一通帳管理・収支データも削除します。）" & vbLf & vbLf _
                 & "よろしいですか？" _
                , MsgBoxStyle.OkCancel Or MsgBoxStyle.Information, "確認")

        Dim Sql As String

        ' The コード cell value is bound as the single ? parameter of each statement, while the year
        ' is written into the SQL text.
        If result = MsgBoxResult.Ok Then

            Using Conn As New OleDbConnection()

                Using cmd As New OleDbCommand()

                    '接続文字列の設定
                    Conn.ConnectionString = mdl_conn

                    'テーブル名
                    cmd.Connection = Conn

                    Conn.Open()

                    '会計科目マスタ
                    Sql = "DELETE FROM 会計科目マスタ "
                    Sql = Sql & "WHERE 年度=" & mdl_西暦開始年 + mdl_nendo & " AND " & _
                        "項１=?"

                    cmd.CommandText = Sql
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@項１", DgvEx1.CurrentRow.Cells("コード").Value.ToString)
                    cmd.ExecuteNonQuery()


                    '会計管理・収支
                    Sql = "DELETE FROM 会計管理 "
                    ' Ledger rows are keyed on 西暦年度 and matched on the first character, so code 3
                    ' removes every row whose 会計名コード starts with 3, such as 301 and 312.
                    Sql = Sql & "WHERE 西暦年度=" & mdl_西暦開始年 + mdl_nendo & " AND " & _
                        "LEFT(会計名コード,1)=?"

                    cmd.CommandText = Sql
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@コード", DgvEx1.CurrentRow.Cells("コード").Value.ToString)
                    cmd.ExecuteNonQuery()

                    '同一通帳管理
                    Sql = "DELETE FROM 同一通帳管理 "
                    Sql = Sql & "WHERE 年度=" & mdl_西暦開始年 + mdl_nendo & " AND " & _
                        "項１=?"

                    cmd.CommandText = Sql
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@項１", DgvEx1.CurrentRow.Cells("コード").Value.ToString)
                    cmd.ExecuteNonQuery()

                    Conn.Close()

                End Using

            End Using


            ' Reloads DgvEx1 and WTblMsOrg so the deleted code no longer shows and no longer
            ' blocks the 全て import check.
            Call HyoujiDou()

        End If

    End Sub

    ''' <summary>
    ''' Removes the ledger rows of one year whose 会計名コード starts with pCode; the year goes into the
    ''' SQL text and the code is passed as the parameter. Button4_Click calls this when the user
    ''' answers Yes to replacing existing rows.
    ''' </summary>
    Private Sub KKanriDel(ByVal pSeirekiNendo As String, ByVal pCode As String)

        Using Conn As New OleDbConnection()

            Using cmd As New OleDbCommand()

                '接続文字列の設定
                Conn.ConnectionString = mdl_conn

                'テーブル名
                cmd.Connection = Conn

                Conn.Open()

                Dim Sql As String

                '会計管理・収支
                Sql = "DELETE FROM 会計管理 "
                Sql = Sql & "WHERE 西暦年度=" & pSeirekiNendo & " AND " & _
                    "LEFT(会計名コード,1)=?"

                cmd.CommandText = Sql
                cmd.Parameters.AddWithValue("@コード", pCode)

                cmd.ExecuteNonQuery()

                Conn.Close()

            End Using

        End Using

    End Sub

    ''' <summary>
    ''' Lists 項１ (as コード) and 項 from 同一通帳管理 for the import year in ascending code order; the copy
    ''' bound to DgvEx1 is also WTblMsOrg.
    ''' </summary>
    Private Sub HyoujiDou()

        '同一通帳管理からデータを抽出
        Dim SelCode As New OleDbConnection
        Using SelCode

            Dim Sql As String

            SelCode.ConnectionString = mdl_conn

            Sql = "SELECT 項１ AS コード, "
            Sql = Sql & "項 "
            Sql = Sql & "FROM 同一通帳管理 "
            Sql = Sql & "WHERE 年度=" & mdl_西暦開始年 + mdl_nendo & " "
            Sql = Sql & "ORDER BY 項１ ASC"

            wdb = New clsDB(Sql)

            wdb.pConn = SelCode
            wdb.read()

            WTblMsOrg = wdb.pTable.Copy

            DgvEx1.DataSource = WTblMsOrg

        End Using

    End Sub

    '取込実行
    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click

        'まず全てで始まるか？ 部分取り込みは関連整理ができたら　とりあえず会計科目マスタと会計収支を全て取る

        '全ての時は会計振り分けを実行する

        Dim KmAdd As Boolean
        ' The import runs in a fixed order. First it stops on code collisions and requires rows in
        ' DgvEx2, then it validates an optional replacement leading digit and asks for
        ' confirmation. Next it resolves existing ledger rows with the same leading digit, then
        ' writes 会計科目マスタ, 同一通帳管理 and 会計管理. KmAdd and KsAdd record whether the master or ledger
        ' write happened.
        Dim KsAdd As Boolean
        Dim TgSt As String
        ' SentakuValue is the code actually imported: the replacement digit when code change is
        ' on, otherwise the combo prefix, where 0 means all codes.
        Dim SentakuValue As String

        '対象年度が存在するかを調査し場合によっては会計管理のデータを削除する

        If CmbKaikei.Text.Split(":")(0) = "0" Then

            '会計マスタ / DgvEx1で現状を確認 / CSVデータは読込完了

            '新しく増やそうとしおる会計コードがかぶらないか

            'insertテーブルは今後の為全て取っとく
            DvTblCk = New DataView(WTblMs)

            '一覧で表示されてる分全てを弾く
            For i As Integer = 0 To WTblMsOrg.Rows.Count - 1

                ' Each existing code is looked up among all CSV master rows, not only the filtered
                ' view, and one match stops the import; for example, existing codes 1 and 2 with a
                ' CSV containing 項１ 2 is refused.
                DvTblCk.RowFilter = "項１='" & WTblMsOrg.Rows(i)("コード").ToString & "'"

                If DvTblCk.Count > 0 Then

                    System.Windows.Forms.MessageBox.Show("対象データに既に会計マスタに存在するコードのデータが" & "含まれています。" & vbLf & "取込できません。", "確認", System.Windows.Forms.MessageBoxButtons.OK)

                    Exit Sub

                End If

            Next

        End If

        '会計管理ひとつ追加したか？
        KmAdd = False
        KsAdd = False

        '取り込み項目が１件もない時
        If DgvEx2.RowCount = 0 Then

            ' DgvEx2 shows DvTbl, so an empty grid means either no master rows were read or none
            ' match the chosen code.
            MessageBox.Show("取込対象データがありません" & vbLf & _
                            "ＣＳＶデータ読込を行って下さい。", "確認", MessageBoxButtons.OK)

            Exit Sub

        End If

        'コードを変えるかどうか
        If ChkCodeChenge.Checked = True Then

            '空欄の時
            If TxChangeValEx.Text.Length = 0 Then

                MessageBox.Show("変更するコードを入力して下さい。", "確認", MessageBoxButtons.OK)

                TxChangeValEx.Focus()

                Exit Sub

            End If

            '数値チェック
            If IsNumeric(TxChangeValEx.Text) = True Then

                Dim wNo As Integer

                wNo = CInt(TxChangeValEx.Text)

                ' The test accepts only 1 to 9; anything else, including non-numeric text, returns
                ' focus to the box and stops.
                If wNo < 1 OrElse wNo > 9 Then

                    MessageBox.Show("0～9の数字を入力して下さい。", "確認", MessageBoxButtons.OK)

                    TxChangeValEx.Focus()

                    Exit Sub

                End If

            Else

                MessageBox.Show("0～9の数字を入力して下さい。", "確認", MessageBoxButtons.OK)

                TxChangeValEx.Focus()

                Exit Sub

            End If

            ' The replacement code must be free in both 同一通帳管理 and 会計科目マスタ for the year, because
            ' the imported rows will carry it as 項１.
            If DbKakuninDou(TxChangeValEx.Text.Trim) = True OrElse DbKakuninKaM(TxChangeValEx.Text.Trim) = True Then

                MessageBox.Show("指定されたコードの会計マスタは既に存在します。" & vbLf & "取込できません。", "確認", MessageBoxButtons.OK)

                TxChangeValEx.Focus()

                Exit Sub

            End If

            TgSt = "取込対象データの会計コードを変更後、取込を実行します。" & vbLf & "よろしいですか？" & vbLf & vbLf & _
                                "　対象データ　「" & CmbKaikei.Text & "」" & vbLf & "　" & _
                                "変更後コード「" & TxChangeValEx.Text & "」"

            SentakuValue = TxChangeValEx.Text.Trim

        Else

            ' Without code change the selected code itself must be free; with 全て the prefix is 0,
            ' so these lookups test for a 項１ of 0.
            If DbKakuninDou(CmbKaikei.Text.Split(":")(0)) = True OrElse DbKakuninKaM(CmbKaikei.Text.Split(":")(0)) = True Then

                MessageBox.Show("対象データに既に会計マスタに存在するコードのデータが" & "含まれています。" & vbLf & "取込できません。", "確認", MessageBoxButtons.OK)

                TxChangeValEx.Focus()

                Exit Sub

            End If

            TgSt = "取込対象データの取込を実行します。" & vbLf & "よろしいですか？" & vbLf & vbLf & _
                            "　対象データ　「" & CmbKaikei.Text & "」"

            SentakuValue = CmbKaikei.Text.Split(":")(0)

        End If

        Dim result As DialogResult = System.Windows.Forms.MessageBox.Show(TgSt, "確認", _
                                                    System.Windows.Forms.MessageBoxButtons.OKCancel, _
                                                    System.Windows.Forms.MessageBoxIcon.Information)

        '"OK"が選択された時
        If result = DialogResult.OK Then

            '会計管理(収支データ)の追加削除 / 会計管理取り込みの時の場合

            If Rbo1.Checked = True Then

                ' Ledger conflicts are checked only when the ledger file was read in Rbo1 mode.
                ' With 全て every distinct leading digit in WTblDt is checked; otherwise only
                ' SentakuValue is.
                If SentakuValue = "0" Then

                    'チェック用データテーブル
                    Dim DtAry As DataTable

                    DtAry = WTblDt.Copy

                    ' A helper column holds the first character of each 会計名コード so that
                    ' ToTable(True, ...) can return the distinct digits; codes 101, 105 and 301
                    ' give 1 and 3.
                    DtAry.Columns.Add("会計CD左1桁目", GetType(String))

                    For i As Integer = 0 To DtAry.Rows.Count - 1
                        DtAry.Rows(i)("会計CD左1桁目") = DtAry.Rows(i)("会計名コード").ToString.Substring(0, 1)
                    Next

                    '変更を保存する
                    DtAry.AcceptChanges()

                    '重複コード
                    Dim dv = New DataView(DtAry)
                    Dim table As DataTable = dv.ToTable(True, "会計CD左1桁目")

                    ' Slot i receives a digit only when DbKakuninKaD finds ledger rows for it.
                    ' Other slots stay Nothing and are skipped when the text is joined, so digits
                    ' 1, 2 and 3 with only 1 and 3 present give "1, 3".
                    Dim DupliChk(8) As String

                    For i As Integer = 0 To table.Rows.Count - 1

                        Dim Moji As String
                        Moji = table.Rows(i)("会計CD左1桁目").ToString

                        If DbKakuninKaD(Moji) = True Then
                            DupliChk(i) = Moji
                        End If

                    Next

                    '重複している場合
                    If DupliChk.Length > 0 Then

                        Dim OneRow As String = ""

                        For k As Integer = 0 To DupliChk.Length - 1
                            If Not DupliChk(k) = vbNullString Then
                                If OneRow.Length = 0 Then
                                    OneRow = OneRow + DupliChk(k).ToString
                                Else
                                    OneRow = OneRow & ", " & DupliChk(k).ToString
                                End If
                            End If
                        Next

                        If OneRow.Length > 0 Then

                            Dim result2 As DialogResult = System.Windows.Forms.MessageBox.Show("会計管理(収支データ)" & vbLf & "既に該当コードのデータが存在します。" & vbLf & vbLf & _
                                            "会計コード左１桁目　「" & OneRow & "」" & vbLf & vbLf & _
                                            "該当コードのデータを会計管理(収支データ)から削除しますか？" & vbLf & vbLf & _
                                            "　はい　 … 該当データを削除後、対象データの取込を実行します。" & vbLf & _
                                            "　いいえ … 既存データを残したまま、取込データを追加します。" & vbLf & _
                                            "　キャンセル … 取込処理を中止します。", _
                                            "確認", _
                                            System.Windows.Forms.MessageBoxButtons.YesNoCancel, _
                                            System.Windows.Forms.MessageBoxIcon.Question)

                            ' Yes deletes the existing ledger rows for each listed digit before
                            ' writing, No keeps them and adds the new rows alongside, and Cancel
                            ' stops before anything is written.
                            If result2 = DialogResult.Yes Then

                                For k As Integer = 0 To DupliChk.Count - 1

                                    If Not DupliChk(k) = vbNullString Then
                                        Call KKanriDel(mdl_西暦開始年 + mdl_nendo, DupliChk(k).ToString)
                                    End If

                                Next

                                '"キャンセル"が選択された時
                            ElseIf result2 = DialogResult.Cancel Then

                                MessageBox.Show("取込処理を中止しました。", "確認")

                                Exit Sub

                            End If

                        End If


                    End If

                Else

                    ' With a replacement digit, the existing ledger rows checked and possibly
                    ' deleted are those of the new digit, since the imported rows are written
                    ' under it.
                    If DbKakuninKaD(SentakuValue) = True Then

                        Dim result2 As DialogResult = System.Windows.Forms.MessageBox.Show("会計管理(収支データ)" & vbLf & "既に該当コードのデータが存在します。" & vbLf & vbLf & _
                                        "会計コード左１桁目　「" & SentakuValue & "」" & vbLf & vbLf & _
                                        "該当コードのデータを会計管理(収支データ)から削除しますか？" & vbLf & vbLf & _
                                        "　はい　 … 該当データを削除後、対象データの取込を実行します。" & vbLf & _
                                        "　いいえ … 既存データを残したまま、取込データを追加します。" & vbLf & _
                                        "　キャンセル … 取込処理を中止します。", _
                                        "確認", _
                                        System.Windows.Forms.MessageBoxButtons.YesNoCancel, _
                                        System.Windows.Forms.MessageBoxIcon.Question)

                        If result2 = DialogResult.Yes Then

                            Call KKanriDel(mdl_西暦開始年 + mdl_nendo, SentakuValue)

                            '"キャンセル"が選択された時
                        ElseIf result2 = DialogResult.Cancel Then

                            MessageBox.Show("取込処理を中止しました。", "確認")

                            Exit Sub

                        End If

                    End If

                End If

            End If

            '会計マスタにデータを追加する

            Using conn As New OleDbConnection

                Dim wSQL As String

                '会計科目マスタ
                wSQL = "SELECT * FROM 会計科目マスタ WHERE 年度=-1000"
                wdb = New clsDB(wSQL)

                '接続文字列のセット
                conn.ConnectionString = mdl_conn
                wdb.pConn = conn

                '読み込み
                wdb.read()

                'データセット用にコピー保存
                WTblMsAdd = wdb.pTable.Copy

                ' Master rows come from the DvTbl view, so only the rows visible in DgvEx2 for the
                ' chosen code are written.
                For Each Wrows As DataRow In DvTbl.ToTable().Rows

                    Dim Rows As DataRow = WTblMsAdd.NewRow

                    Rows("開始月") = Wrows("開始月").ToString

                    '会計名
                    Rows("会計名") = Wrows("会計名").ToString

                    '項
                    Rows("項") = Wrows("項").ToString

                    '目
                    Rows("目") = Wrows("目").ToString

                    '節
                    Rows("節") = Wrows("節").ToString

                    '収支
                    Rows("収支") = Wrows("収支").ToString

                    '同一通帳管理
                    Rows("同一通帳管理") = Wrows("同一通帳管理").ToString

                    '備考
                    Rows("備考") = Wrows("備考").ToString

                    '年度
                    Rows("年度") = Wrows("年度").ToString

                    ' The code is rewritten only when a single code is selected and a replacement
                    ' is typed. The first character of 会計名コード is replaced, so 312 with replacement
                    ' 5 becomes 512, and 項１ becomes 5.
                    If CmbKaikei.Text.Split(":")(0) <> 0 Then

                        If TxChangeValEx.Text <> "" Then

                            Rows("会計名コード") = TxChangeValEx.Text.Trim & _
                                Wrows("会計名コード").ToString.Substring(1).Trim

                            Rows("項１") = TxChangeValEx.Text.Trim
                        Else
                            Rows("会計名コード") = Wrows("会計名コード").ToString
                            Rows("項１") = Wrows("項１").ToString
                        End If

                    Else
                        Rows("会計名コード") = Wrows("会計名コード").ToString
                        Rows("項１") = Wrows("項１").ToString
                    End If

                    WTblMsAdd.Rows.Add(Rows)

                Next

                ' The rows are handed back by replacing pTable on the same wdb that was read just
                ' above, followed by update.
                If WTblMsAdd.Rows.Count > 0 Then

                    '読み込み元データテーブル上書き
                    wdb.pTable = WTblMsAdd.Copy

                    wdb.update()

                    KmAdd = True

                End If

                '同一通帳管理にデータを追加する

                If WTblMsAdd.Rows.Count > 0 Then

                    '同一通帳管理
                    wSQL = "SELECT * FROM 同一通帳管理 WHERE 年度=-1000"
                    wdb = New clsDB(wSQL)

                    '接続文字列のセット
                    conn.ConnectionString = mdl_conn
                    wdb.pConn = conn

                    '読み込み
                    wdb.read()

                    'データセット用にコピー保存
                    WTblMsAddDo = wdb.pTable.Copy

                    Dim HiKo As String
                    HiKo = ""

                    '重複データがある場合に現在処理行を収める
                    For k As Integer = 0 To WTblMsAdd.Rows.Count() - 1

                        ' One 同一通帳管理 row is made per run of equal 項１ in WTblMsAdd order, with
                        ' 同一通帳管理 set to しない; 項１ values 3, 3, 4 give two rows.
                        If HiKo <> WTblMsAdd.Rows(k)("項１").ToString Then

                            Dim Rows As DataRow = WTblMsAddDo.NewRow

                            Rows("項") = WTblMsAdd.Rows(k)("項").ToString
                            Rows("項１") = WTblMsAdd.Rows(k)("項１").ToString
                            Rows("同一通帳管理") = "しない"
                            Rows("年度") = CInt(WTblMsAdd.Rows(k)("年度").ToString)

                            WTblMsAddDo.Rows.Add(Rows)

                            HiKo = WTblMsAdd.Rows(k)("項１").ToString

                        End If

                    Next

                    'データ書込
                    If WTblMsAddDo.Rows.Count > 0 Then

                        '読み込み元データテーブル上書き
                        wdb.pTable = WTblMsAddDo.Copy

                        wdb.update()

                    End If

                End If

                '会計管理データ書込

                'MaxSeqnoを取得
                Dim SeqMaxNo As Decimal
                ' Called before the 会計管理 clsDB below is created, because KaikeiKanriSeqMaxNo
                ' replaces wdb; its maximum spans every year in 会計管理.
                SeqMaxNo = KaikeiKanriSeqMaxNo()

                'データがある場合書込
                If WTblDt.Rows.Count > 0 Then

                    '会計管理
                    wSQL = "SELECT * FROM 会計管理 WHERE 年度=-1000"
                    wdb = New clsDB(wSQL)

                    '接続文字列のセット
                    conn.ConnectionString = mdl_conn
                    wdb.pConn = conn

                    '読み込み
                    wdb.read()

                    'データセット用にコピー保存
                    WTblDtAdd = wdb.pTable.Copy

                    'SEQ設定用
                    Dim SEQ As Long = 0
                    SEQ = 0

                    ' Columns are copied by index, which works because WTblDt and WTblDtAdd both
                    ' come from SELECT * on 会計管理 and share one column order; index 2 is treated as
                    ' the account code and index 16 as SEQ.
                    For Each Wrows As DataRow In WTblDt.Rows

                        '＋1して次のSEQを設定
                        SEQ = SEQ + 1

                        Dim Rows As DataRow = WTblDtAdd.NewRow

                        For i As Integer = 0 To WTblDt.Columns.Count - 1

                            '会計コードを変える場合は再設定
                            If i = 2 Then

                                If TxChangeValEx.Text = "" Then
                                    Rows(2) = Wrows(2)

                                Else

                                    ' All but the first character is kept, so 203 with replacement
                                    ' 7 becomes 703.
                                    Rows(2) = TxChangeValEx.Text & Wrows(2).ToString.Substring(1)

                                End If

                                'SEQを再設定
                            ElseIf i = 16 Then

                                ' The new SEQ is the table maximum plus the running counter: with
                                ' a maximum of 120 the third source row gets 123, whether or not
                                ' the first two passed the code filter below.
                                Rows(16) = SeqMaxNo + SEQ

                            Else
                                Rows(i) = Wrows(i)

                            End If

                        Next

                        '指定された場合の振り分け / 全ての時は全部書込
                        If CmbKaikei.Text.Split(":")(0) = "0" Then

                            ' With a single code chosen, a row is kept when the first character of
                            ' its original code equals the combo prefix, so the filter tests the
                            ' code before any replacement.
                            WTblDtAdd.Rows.Add(Rows)

                            '会計コードが一致したら書込
                        ElseIf CmbKaikei.Text.Split(":")(0) = Wrows(2).ToString.Substring(0, 1) Then

                            WTblDtAdd.Rows.Add(Rows)

                        End If

                    Next

                    If WTblDtAdd.Rows.Count > 0 Then

                        '読み込み元データテーブル上書き
                        wdb.pTable = WTblDtAdd.Copy

                        wdb.update()

                        KsAdd = True

                    End If

                End If

            End Using

            ' Reloads DgvEx1 and WTblMsOrg so the next 全て import is checked against the codes just
            ' added.
            Call HyoujiDou()

            ' The completion message and history entry appear only when something was written; the
            ' entry names the file or files read under the current mode.
            If KmAdd = True OrElse KsAdd = True Then

                MessageBox.Show("取込処理が終了しました。" & vbCrLf & "会計名マスタを確認し、同一通帳管理を設定してください。", "終了")

                Dim HyjData As String
                HyjData = ""

                If Rbo1.Checked = True Then
                    HyjData = TxFileName1.Text & " ・ " & TxFileName2.Text
                End If

                If Rbo2.Checked = True Then
                    HyjData = TxFileName1.Text
                End If

                Call sub履歴登録(HyjData & "を取込みました", Me.Text)

            End If

        End If

    End Sub

    '同一通帳管理でコード確認
    Private Function DbKakuninDou(ByVal pCode As String) As Boolean

        ' Returns True when 同一通帳管理 has a row for the import year with 項１ equal to pCode; single
        ' quotes in pCode are doubled before it goes into the SQL text.
        DbKakuninDou = False

        Using conn_HKo As New OleDbConnection

            Dim wSQL As String

            conn_HKo.ConnectionString = mdl_conn

            wSQL = "SELECT 項１, "
            wSQL = wSQL & "項 "
            wSQL = wSQL & "FROM 同一通帳管理 "
            wSQL = wSQL & "WHERE 年度=" & mdl_西暦開始年 + mdl_nendo & " AND " & _
                "項１='" & Replace(pCode, "'", "''") & "'"

            wdb = New clsDB(wSQL)
            wdb.pConn = conn_HKo
            wdb.read()

            If wdb.pTable.Rows.Count > 0 Then

                DbKakuninDou = True

                Exit Function

            End If

            DbKakuninDou = False

        End Using

    End Function

    '会計科目マスタでコード確認
    Private Function DbKakuninKaM(ByVal pCode As String) As Boolean

        ' Performs the same lookup as DbKakuninDou, but against 会計科目マスタ.
        DbKakuninKaM = False

        Using conn_KaM As New OleDbConnection

            Dim wSQL As String

            conn_KaM.ConnectionString = mdl_conn

            wSQL = "SELECT 項１, "
            wSQL = wSQL & "項 "
            wSQL = wSQL & "FROM 会計科目マスタ "
            wSQL = wSQL & "WHERE 年度=" & mdl_西暦開始年 + mdl_nendo & " AND " & _
                "項１='" & Replace(pCode, "'", "''") & "'"

            wdb = New clsDB(wSQL)
            wdb.pConn = conn_KaM
            wdb.read()

            If wdb.pTable.Rows.Count > 0 Then

                DbKakuninKaM = True

                Exit Function

            End If

            DbKakuninKaM = False

        End Using

    End Function

    '会計管理(収支データ)でコード確認
    Private Function DbKakuninKaD(ByVal pCode As String) As Boolean

        ' Returns True when any 会計管理 row of the import year, matched on 西暦年度, has a 会計名コード
        ' starting with pCode; the comparison is with a single character, so only one-character
        ' codes can match.
        DbKakuninKaD = False

        Using conn_KaD As New OleDbConnection

            Dim wSQL As String

            conn_KaD.ConnectionString = mdl_conn

            wSQL = "SELECT 西暦年度, "
            wSQL = wSQL & "会計名コード, "
            wSQL = wSQL & "LEFT(会計管理.会計名コード,1) AS 会計名コード左1桁目 "
            wSQL = wSQL & "FROM 会計管理 "
            wSQL = wSQL & "WHERE 西暦年度=" & mdl_西暦開始年 + mdl_nendo & " AND " & _
                "LEFT(会計管理.会計名コード,1)='" & Replace(pCode, "'", "''") & "'"

            wdb = New clsDB(wSQL)
            wdb.pConn = conn_KaD
            wdb.read()

            If wdb.pTable.Rows.Count > 0 Then

                DbKakuninKaD = True

                Exit Function

            End If

            DbKakuninKaD = False

        End Using

    End Function

    Private Function KaikeiKanriSeqMaxNo() As Decimal

        ' Returns 0 when Max yields DBNull because no SEQ values exist; the maximum covers every
        ' row, so new numbers stay above those of all years.
        KaikeiKanriSeqMaxNo = 0
        '最終番号を書込む
        Dim Sql2 As String

        Using conn As New OleDbConnection

            conn.ConnectionString = mdl_conn

            Sql2 = "SELECT Max(SEQ) AS MaxSeqNo "
            Sql2 = Sql2 & "FROM 会計管理 "

            wdb = New clsDB(Sql2)

            wdb.pConn = conn
            wdb.read()

            If wdb.pTable.Rows.Count > 0 Then

                If IsDBNull(wdb.pTable.Rows(0)("MaxSeqNo")) Then

                    KaikeiKanriSeqMaxNo = 0

                    Exit Function

                End If

                Return Me.wdb.pTable.Rows(0)("MaxSeqNo")

            End If

        End Using

    End Function

    Private Function DgvClone(ByVal pTargetDgv As DataGridView) As DataTable

        ' Builds an empty table with one column per grid column, each named by its header text; no
        ' rows are copied.
        DgvClone = New DataTable
        '列をコピーする
        For i As Integer = 0 To pTargetDgv.Columns.Count - 1
            DgvClone.Columns.Add(pTargetDgv.Columns(i).HeaderText)
        Next

    End Function

    Private Function retDgvToDtCopy(ByVal pTargetDgv As DataGridView, ByVal pDt As DataTable) As DataTable

        ' Copies cell values by position into new rows of pDt, inserting each at index r so the
        ' grid order is kept; pDt needs at least as many columns as the grid, in the same order,
        ' such as a table from DgvClone.
        For r As Integer = 0 To pTargetDgv.Rows.Count - 1
            Dim dr As DataRow = pDt.NewRow
            'コピーする
            For c As Integer = 0 To pTargetDgv.Columns.Count - 1
                dr(c) = pTargetDgv.Rows(r).Cells(c).Value
            Next
            '行を追加
            pDt.Rows.InsertAt(dr, r)
        Next

        Return pDt

    End Function

#Region "ラヂオボタン"
    Private Sub RboChange()

        ' The ledger file name and its count are shown only in two-file mode; hiding them does not
        ' clear their text.
        If Rbo1.Checked = True Then
            TxFileName2.Visible = True
            TxFileCount2.Visible = True
        Else
            TxFileName2.Visible = False
            TxFileCount2.Visible = False
        End If

    End Sub

    '指定
    Private Sub Rbo1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Rbo1.CheckedChanged

        'ラジオが切替わった時

        '表示切替してという
        Call RboChange()

        ' Switching mode discards what was read, so an import always uses data read under the
        ' current mode.
        Call dgv2GamenClear()

    End Sub

    '選択
    Private Sub Rbo2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Rbo2.CheckedChanged

        'ラジオが切替わった時

        '表示切替してという
        Call RboChange()

        ' Both radio handlers run on each switch, since one button unchecks as the other checks,
        ' so the clear happens twice.
        Call dgv2GamenClear()

    End Sub

    Private Sub ChkCdChangeValue()

        ' The replacement box is emptied on every toggle, and the group box follows the checkbox.
        If ChkCodeChenge.Checked = True Then
            TxChangeValEx.Text = ""
            GboCodeChenge.Enabled = True

        Else
            TxChangeValEx.Text = ""
            GboCodeChenge.Enabled = False

        End If

    End Sub

#End Region


    Private Sub ChkCodeChenge_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ChkCodeChenge.CheckedChanged

        Call ChkCdChangeValue()

    End Sub

    ''' <summary>
    ''' The tables are cleared in place, so DvTbl and DgvEx2 stay bound to the same WTblMs and the
    ''' grid empties without rebinding. The code-change checkbox is unticked and disabled until a
    ''' single code is chosen again.
    ''' </summary>
    Private Sub dgv2GamenClear()

        'データセット初期化
        WTblMs.Clear()
        WTblDt.Clear()

        TxFileCount1.Text = ""
        TxFileCount2.Text = ""

        DgvEx2.Refresh()

        CmbKaikei.Items.Clear()

        ChkCodeChenge.Checked = False

        ChkCodeChenge.Enabled = False

    End Sub

    ''' <summary>
    ''' Recreates DvTbl over WTblMs on each change and filters it to the chosen 項１, so entry 3:…
    ''' shows only rows whose 項１ is 3; 全て removes the filter and locks the code-change controls.
    ''' </summary>
    Private Sub CmbKaikei_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CmbKaikei.SelectedIndexChanged

        '全て以外が選択された時はDvtblを調整し再描写

        DvTbl = New DataView(WTblMs)
        DvTbl.RowFilter = ""

        If CmbKaikei.Text.Split(":")(0) <> 0 Then

            DvTbl.RowFilter = "項１='" & CmbKaikei.Text.Split(":")(0) & "'"

            '変更コードも空欄にする
            TxChangeValEx.Text = ""
            ChkCodeChenge.Checked = False
            ChkCodeChenge.Enabled = True
            ' The group box is enabled here, but ChkCdChangeValue below sets it from the unticked
            ' checkbox, so it stays disabled until the user ticks ChkCodeChenge.
            GboCodeChenge.Enabled = True

        Else

            DvTbl.RowFilter = ""
            TxChangeValEx.Text = ""
            ChkCodeChenge.Checked = False
            ChkCodeChenge.Enabled = False
            GboCodeChenge.Enabled = False

        End If

        Call ChkCdChangeValue()

        DgvEx2.DataSource = DvTbl

    End Sub

End Class
