' Copies accounting records and the account-title master between the database and two Shift_JIS
' CSV files in a chosen folder, in either direction. The load and radio-button handlers set
' defaults and enable or disable the inputs. Button1_Click checks the period and folder, builds
' both file paths, and then either writes filtered rows with fncCsvout or reads them back. On
' import the master file goes first: fncCsvinMstr sets IntErrCnt, and fncCsvin runs only when that
' count is zero. Every read goes through TblDataGet, and both import functions append rows through
' clsDB update.
Imports System.Data.OleDb
Imports System.IO
Imports System.Text

Public Class frmCSVIO
    ''' <summary>
    ''' Holds the full path of the records CSV once Button1_Click joins the folder and the name;
    ''' fncCsvin reads from it.
    ''' </summary>
    Dim StrFileName As String = ""
    Dim StrFileNameMstr As String = ""
    Dim wdb As clsDB
    Dim sqlstr As String
    ''' <summary>
    ''' Keeps the last table that TblDataGet returned.
    ''' </summary>
    Dim wTbl As New DataTable
    ''' <summary>
    ''' First and last day of the chosen period; Button1_Click sets both before the records query
    ''' uses them.
    ''' </summary>
    Dim wkYmdS As Date
    Dim wkYmdE As Date

    Dim DecKensu As Decimal
    Dim DecKensuMstr As Decimal
    ''' <summary>
    ''' fncCsvinMstr sets this, and Button1_Click reads it to decide whether the records file is
    ''' imported at all.
    ''' </summary>
    Dim IntErrCnt As Integer = 0
    Dim StrErrCodeName As String = ""

    Private Sub frmCSVIO_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Rdo01out.Checked = True
        Rdo03Shunyu.Checked = True

        lblGengo.Text = mdl_gengo

        ' Months before the fiscal start month fall in the following year; with start month 4 and
        ' mdl_nendo 5, a February run shows 6.
        If Today.Month < mdl_startMonth Then
            txt年sta.Text = mdl_nendo + 1
        Else
            txt年sta.Text = mdl_nendo
        End If
        txt月sta.Text = Today.Month
        txt月end.Text = txt月sta.Text

        lblFileName.Text = ""
        ' The folder defaults to the desktop, so the run can start without opening the folder
        ' dialog.
        lblFileName.Text = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

        StrFileName = "\会計管理IO.csv"
        StrFileNameMstr = "\会計管理MstrIO.csv"

    End Sub

    ''' <summary>
    ''' Close ends the dialog, so that the menu that opened it answers again.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        '終了
        Me.Close()

    End Sub

    Private Sub btnSel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSel.Click
        'フォルダ指定
        Dim selFolder As New FolderBrowserDialog
        selFolder.Description = "フォルダを指定してください。"
        selFolder.RootFolder = System.Environment.SpecialFolder.Desktop
        selFolder.ShowNewFolderButton = True
        If selFolder.ShowDialog(Me) = DialogResult.OK Then
            lblFileName.Text = selFolder.SelectedPath
        End If


    End Sub

    Private Sub Rdo03Shunyu_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rdo03Shunyu.CheckedChanged
        Call Chk収支()
    End Sub
    Private Sub Rdo04Sishutu_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rdo04Sishutu.CheckedChanged
        Call Chk収支()
    End Sub

    Private Sub Chk収支()
        ' Both branches assign the same name, so the income or expense choice changes only the
        ' queries in Button1_Click, not the file.
        If Rdo04Sishutu.Checked = True Then
            StrFileName = "\会計管理IO.csv"
        Else
            StrFileName = "\会計管理IO.csv"
        End If

    End Sub

    Private Sub Chk出し入れ()
        If Rdo02in.Checked = True Then
            '選択したのが、取り込み
            Label5.Text = "読込フォルダ"
            Label6.Text = "＊ ファイル名は、「会計管理IO.csv」・「会計管理MstrIO.csv」を取込します。"

            ' Import reads whole files, so the income or expense choice and the period inputs are
            ' disabled; Button1_Click still checks the period values.
            Rdo03Shunyu.Enabled = False
            Rdo04Sishutu.Enabled = False
            txt年sta.Enabled = False
            txt月sta.Enabled = False
            txt月end.Enabled = False
        Else
            '選択したのが、書き出し

            Label5.Text = "出力フォルダ"
            Label6.Text = "＊ ファイル名は、「会計管理IO.csv」・「会計管理MstrIO.csv」で出力します。"

            Rdo03Shunyu.Enabled = True
            Rdo04Sishutu.Enabled = True
            txt年sta.Enabled = True
            txt月sta.Enabled = True
            txt月end.Enabled = True
        End If


    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        '実行ボタン
        'データ出力

        Dim intNenndo As Integer
        Dim wkY As Integer

        intNenndo = mdl_nendo

        '日付チェック（開始）
        If Not IsNumeric(txt年sta.Text) OrElse Not IsNumeric(txt月end.Text) Then
            MessageBox.Show("日付が正しくありません", "年月日エラー")
            Exit Sub
        End If
        ' Adding mdl_西暦開始年 turns the entered year into the calendar year used to build the start
        ' date.
        wkY = CInt(txt年sta.Text) + mdl_西暦開始年
        If Not IsDate(wkY & "/" & txt月sta.Text & "/01") Then
            MessageBox.Show("日付が正しくありません", "年月日エラー")
            Exit Sub
        End If
        wkYmdS = CDate(wkY & "/" & txt月sta.Text & "/01")

        '終了年月（1～3月は翌年）
        If CDbl(txt月end.Text) > 3 Then
            wkY = CInt(txt年sta.Text) + mdl_西暦開始年
        Else
            wkY = CInt(txt年sta.Text) + mdl_西暦開始年 + 1
        End If

        If Not IsDate(wkY & "/" & txt月end.Text & "/01") Then
            MessageBox.Show("日付が正しくありません", "年月日エラー")
            Exit Sub
        End If

        wkYmdE = CDate(wkY & "/" & txt月end.Text & "/01")
        ' Adding one month and subtracting one day gives the last day of the end month, e.g.
        ' 2025/02/01 becomes 2025/02/28.
        wkYmdE = DateAdd("d", -1, DateAdd("m", 1, wkYmdE))

        ' Start month 5 with end month 4 gives 5/1 against 4/30 of the same year, so the run stops
        ' here.
        If wkYmdS > wkYmdE Then
            MessageBox.Show("日付範囲のエラーです(" & wkYmdS.ToShortDateString & " - " & wkYmdE.ToShortDateString & ")", "範囲エラー")
            Exit Sub
        End If

        If lblFileName.Text = "" Then
            MessageBox.Show("フォルダを選択してください")
            Exit Sub
        Else  'フォルダ指定あり
            lblFileName.Text = lblFileName.Text.Trim
            ' A folder that ends in a backslash, such as a drive root, is rejected because the
            ' separator is added again below.
            If lblFileName.Text.Substring(lblFileName.Text.Length - 1, 1) = "\" Then
                MessageBox.Show("フォルダを選択してください", "エラー")
                Exit Sub
            End If
        End If

        StrFileName = Path.DirectorySeparatorChar & "会計管理IO.csv"
        StrFileNameMstr = Path.DirectorySeparatorChar & "会計管理MstrIO.csv"
        StrFileName = lblFileName.Text() & StrFileName
        StrFileNameMstr = lblFileName.Text() & StrFileNameMstr
        If Rdo01out.Checked = True Then
            'フォルダ存在check
            If Not Directory.Exists(lblFileName.Text) Then
                MessageBox.Show("指定のフォルダが正しくありません")
                Exit Sub
            End If
        Else
            ' Import needs both files in place before anything is read, so a missing master file
            ' stops the run before the records file is touched.
            If Not File.Exists(StrFileName) Then
                MessageBox.Show("指定のフォルダが正しくありません")
                Exit Sub
            End If
            If Not File.Exists(StrFileNameMstr) Then
                MessageBox.Show("指定のフォルダが正しくありません")
                Exit Sub
            End If
        End If

        ' The year filter uses mdl_nendo, not the entered year; the # delimiters follow Access
        ' date syntax.
        sqlstr = "select * from 会計管理 where 西暦年度=" & mdl_nendo + mdl_西暦開始年
        sqlstr += " and (年月日 between #" & wkYmdS.ToShortDateString & "# and #" & wkYmdE.ToShortDateString & "#)"
        If Rdo03Shunyu.Checked Then
            ' Records match 収支 with LIKE, whereas the master query below uses equality.
            sqlstr += " and (収支 like '%収入%')"
        Else
            sqlstr += " and (収支 like '%支出%')"
        End If
        sqlstr += " order by SEQ"
        Dim wkTbl As New DataTable
        wkTbl = TblDataGet(sqlstr)


        sqlstr = "select * from 会計科目マスタ where 年度=" & mdl_nendo + mdl_西暦開始年
        If Rdo03Shunyu.Checked Then
            sqlstr += " and 収支 = '収入'"
        Else
            sqlstr += " and 収支 = '支出'"
        End If
        sqlstr += " order by 会計名コード"
        Dim wkTblMstr As New DataTable
        wkTblMstr = TblDataGet(sqlstr)

        DecKensuMstr = 0
        DecKensu = 0

        Dim wstrSyuShi As String
        If Rdo03Shunyu.Checked Then
            wstrSyuShi = "収入"
        Else
            wstrSyuShi = "支出"
        End If

        If Rdo01out.Checked = True Then
            'csv出力
            DecKensuMstr = fncCsvout(wkTblMstr, StrFileNameMstr)
            DecKensu = fncCsvout(wkTbl, StrFileName)

            MessageBox.Show("CSVデータを出力しました。" & vbCrLf & _
            vbCrLf & _
            "収支区分： " & wstrSyuShi & vbCrLf & _
            "「会計管理MstrIO.csv」　" & DecKensuMstr.ToString & "件" & vbCrLf & _
            "「会計管理IO.csv」　　　" & DecKensu.ToString & "件")
        Else
            'csv取り込み
            DecKensuMstr = fncCsvinMstr()


            DecKensu = 0
            ' A master mismatch leaves IntErrCnt above zero, so the records file is skipped and
            ' reported as 0.
            If IntErrCnt = 0 Then
                DecKensu = fncCsvin()

            End If
            MessageBox.Show("CSVデータを取込しました。" & vbCrLf & _
                    vbCrLf & _
                    "「会計管理MstrIO.csv」　" & DecKensuMstr.ToString & "件" & vbCrLf & _
                    "「会計管理IO.csv」　　　" & DecKensu.ToString & "件")
        End If


    End Sub

    Private Function TblDataGet(ByVal Psql As String) As DataTable
        TblDataGet = Nothing
        ' Each call creates a new clsDB for the query and opens it on a connection that Using
        ' disposes after the read.
        wdb = New clsDB(Psql)
        Using cn As New OleDbConnection
            cn.ConnectionString = mdl_conn
            wdb.pConn = cn
            wdb.read()

            wTbl = wdb.pTable
            TblDataGet = wTbl
        End Using

    End Function
    '出力時：shift_jis
    '取込時：shift_jis

    Private Sub Rdo01out_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rdo01out.CheckedChanged
        Call Chk出し入れ()

    End Sub

    Private Sub Rdo02in_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rdo02in.CheckedChanged
        Call Chk出し入れ()

    End Sub

    Private Function fncCsvout(ByVal pDt As DataTable, ByVal pFileName As String) As Decimal
        '表データ（DataTableの行データ）を1行ずつ出力

        Using writer As StreamWriter = New StreamWriter(pFileName, False, Encoding.GetEncoding("shift_jis"))
            Dim stBody As String
            Dim DecKensu As Decimal
            DecKensu = 0
            For i As Integer = 0 To pDt.Rows.Count - 1
                stBody = ""
                For iCol As Integer = 0 To pDt.Columns.Count - 1
                    If iCol = 0 Then
                        stBody = pDt.Rows(i)(iCol).ToString.Replace(",", "@@cmm@@")
                    Else
                        stBody += "," & pDt.Rows(i)(iCol).ToString.Replace(",", "@@cmm@@")
                    End If

                Next
                'csv出力
                writer.WriteLine(stBody)
                DecKensu += 1
            Next
            ' The return value is the number of lines written; an empty table gives an empty file
            ' and 0.
            fncCsvout = DecKensu
        End Using


    End Function

    Private Function fncCsvin() As Decimal
        '取込
        Dim wDt As New DataTable

        '戻り値(件数)
        fncCsvin = 0
        Dim DecKensu As Decimal
        Dim intLine As Integer
        Using sr As StreamReader = New StreamReader(StrFileName, Encoding.GetEncoding("shift_jis"))
            Dim l As Decimal
            ' The descending SEQ order puts the highest SEQ in the first row; an empty table
            ' starts numbering from 0.
            sqlstr = "select * from 会計管理 order by SEQ DESC"
            wDt = TblDataGet(sqlstr)
            If wDt.Rows.Count > 0 Then
                l = CDec(wDt.Rows(0)("SEQ"))
            Else
                l = 0
            End If
            ' Clearing and accepting keeps the schema but leaves no pending deletes, so only the
            ' rows added below reach update.
            wDt.Rows.Clear()
            wDt.AcceptChanges()
            Do While 0 <= sr.Peek()

                Dim strfile As String = sr.ReadLine()
                intLine = intLine + 1
                Dim astrFile() As String = strfile.Split(",")
                Dim dr As DataRow = wDt.NewRow

                For a As Integer = 0 To astrFile.Length - 1
                    If a = 16 Then
                        ' Column 16 is renumbered from the highest stored SEQ; with a highest SEQ
                        ' of 120, the third line gets 123.
                        dr(a) = l + intLine
                    Else
                        ' Lines with fewer fields leave the remaining columns unset; @@cmm@@ is
                        ' turned back into a comma.
                        dr(a) = astrFile(a).Replace("@@cmm@@", ",")

                    End If
                Next

                wDt.Rows.Add(dr)
            Loop
        End Using

        '取り込んだデータをテーブルへ(追加更新)
        wdb = New clsDB("select * from 会計管理")
        Using cn As New OleDbConnection
            cn.ConnectionString = mdl_conn
            wdb.pConn = cn
            wdb.pTable = wDt.Copy
            wdb.update()
            ' The count is the number of rows in pTable after update, which here is the number of
            ' lines read.
            DecKensu = wdb.pTable.Rows.Count
        End Using

        '当処理後の件数
        fncCsvin = DecKensu

    End Function

    Private Function fncCsvinMstr() As Decimal
        '取込
        Dim wDt As New DataTable

        '戻り値(件数)
        fncCsvinMstr = 0
        Dim DecKensu As Decimal
        DecKensu = 0

        IntErrCnt = 0
        StrErrCodeName = ""

        Dim blnErr As Boolean = False
        Dim lngSEQ As Decimal
        Dim intAdd As Integer
        Dim iCol As Integer

        Dim wkdt As DataTable
        Using sr As StreamReader = New StreamReader(StrFileNameMstr, Encoding.GetEncoding("shift_jis"))
            wkdt = New DataTable
            '比較用テーブル
            sqlstr = "select * from 会計科目マスタ where 年度=" & mdl_nendo + mdl_西暦開始年 & " order by 会計名コード ASC"
            wDt = TblDataGet(sqlstr)

            ' The copy keeps the stored rows for lookups through the DataView, while wDt is
            ' emptied to collect the new rows.
            wkdt = wDt.Copy
            Dim dv As New DataView(wkdt)

            wDt.Rows.Clear()
            wDt.AcceptChanges()
            Do While 0 <= sr.Peek()

                Dim blnThere As Boolean = False
                Dim blnError As Boolean = False

                Dim strfile As String = sr.ReadLine()
                Dim astrFile() As String = strfile.Split(",")

                ' Field 1 holds the code; single quotes are doubled so that the value cannot break
                ' the filter expression.
                dv.RowFilter = "会計名コード='" & astrFile(1).Replace("'", "''") & "'"

                If dv.Count > 0 Then
                    '存在する
                    blnThere = True
                    ' A code that already exists must have the same 項, 目 and 節 values in fields 3
                    ' to 5; the CSV text is compared raw, without restoring @@cmm@@.
                    If dv.Item(0)("項").ToString <> astrFile(3) _
                    OrElse dv.Item(0)("目").ToString <> astrFile(4) _
                    OrElse dv.Item(0)("節").ToString <> astrFile(5) Then
                        IntErrCnt += 1
                        StrErrCodeName += "元(DB)：[" & dv.Item(0)("会計名コード").ToString & "][" & dv.Item(0)("項").ToString & "," & dv.Item(0)("目").ToString & "," & dv.Item(0)("節").ToString & vbCrLf
                        StrErrCodeName += "  新(csv)：" & astrFile(1) & astrFile(3) & "," & astrFile(4) & "," & astrFile(5) & vbCrLf
                        blnError = True
                    End If
                End If
                dv.RowFilter = ""

                If blnError Then
                    blnErr = True
                End If

                ' Existing codes are never added, whether they match or not; the lookup runs
                ' against the stored copy, so a new code repeated in the file is added each time.
                If Not blnThere Then
                    '存在しないので追加
                    Dim dr As DataRow = wDt.NewRow

                    For iCol = 0 To astrFile.Length - 1
                        If iCol = 16 Then
                            ' lngSEQ keeps its default of zero, so new master rows get 0, 1, 2 and
                            ' so on in column 16, in file order.
                            dr(iCol) = lngSEQ + intAdd
                        Else
                            dr(iCol) = astrFile(iCol).Replace("@@cmm@@", ",")
                        End If
                    Next
                    wDt.Rows.Add(dr)
                    intAdd = intAdd + 1
                End If


            Loop
        End Using

        ' A single mismatch anywhere in the file cancels the whole master update, and the
        ' collected differences are shown instead.
        If Not blnErr Then

            '新規件数(件数)
            '取り込んだデータをテーブルへ(追加更新)
            wdb = New clsDB("select * from 会計科目マスタ")
            Using cn As New OleDbConnection
                cn.ConnectionString = mdl_conn
                wdb.pConn = cn
                wdb.pTable = wDt.Copy
                wdb.update()
                DecKensu = wdb.pTable.Rows.Count
            End Using
            '当処理後の件数
            fncCsvinMstr = DecKensu
        Else
            MessageBox.Show(StrErrCodeName)
            fncCsvinMstr = 0

        End If
    End Function

End Class
