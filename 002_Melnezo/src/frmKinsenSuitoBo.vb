' Builds a cash-book work table for one chosen account and then opens a check form on it. When the
' form loads, the account combo box is filled from 同一通帳管理 for the current year: first the
' shared-passbook group names, then the individual 項 values. Button1 packs the chosen name and the
' module's date settings into a Wflg and passes it ByRef to subData作成. That routine clears wk金銭出納簿
' in the local database, copies the matching 会計管理 rows into it with a running balance, adds
' monthly subtotal and cumulative rows, and then numbers pages and lines. The row count it writes
' back decides whether frmKinsenSuitoBoChk opens or a no-data message appears.
Imports System.Data.OleDb
''' <summary>
''' Plain holder pairing a number with a name; each property only stores and returns its backing
''' field.
''' </summary>
Public Class Master
    Private no As Integer
    Public Property Num() As Integer
        Get
            Return no
        End Get
        Set(ByVal value As Integer)
            no = value
        End Set
    End Property
    Private na As String
    Public Property Name() As String
        Get
            Return na
        End Get
        Set(ByVal value As String)
            na = value
        End Set
    End Property

    Public Sub New()
    End Sub
End Class

Public Class frmKinsenSuitoBo
    '
    Private wdb As clsDB
    Private sqlstr As String
    '****************************************
    '帳票処理用フラグ構造体
    '****************************************
    Private Structure Wflg
        Public 年度 As Integer
        Public 収支区分 As String
        Public 会計名 As String
        Public 費目名 As String
        Public KensuSi As Integer    '収入件数
        Public KensuSh As Integer    '支出件数
        Public HidukeS As Date       '日付始
        Public HidukeE As Date       '日付終

        Public Sub setclear()
            年度 = 0
            収支区分 = ""
            会計名 = ""
            費目名 = ""
            KensuSi = 0    '収入件数
            KensuSh = 0    '支出件数
            HidukeS = ""
            HidukeE = ""

        End Sub

    End Structure

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Using wconn As New OleDbConnection
            '接続文字列を設定
            wconn.ConnectionString = mdl_conn

            Dim i As Integer

            sqlstr = "select distinct 同一通帳管理 from 同一通帳管理"
            ' Because + binds tighter than &, the two module values are added first and their sum
            ' is appended as the year.
            sqlstr += " where 同一通帳管理 like '%同一%' and 年度=" & mdl_nendo + mdl_西暦開始年
            sqlstr += " order by 同一通帳管理"
            wdb = New clsDB(sqlstr)
            wdb.pConn = wconn
            wdb.read()
            For i = 0 To wdb.pTable.Rows.Count - 1
                cmb会計名.Items.Add(wdb.pTable.Rows(i).Item(0))
            Next i

            ' Individual 項 values are appended after the group names, so the group entries come
            ' first in the list.
            sqlstr = "select 項 from 同一通帳管理"
            sqlstr += " where 年度=" & mdl_nendo + mdl_西暦開始年
            sqlstr += " order by 項１"
            wdb = New clsDB(sqlstr)
            wdb.pConn = wconn
            wdb.read()
            For i = 0 To wdb.pTable.Rows.Count - 1
                cmb会計名.Items.Add(wdb.pTable.Rows(i).Item(0))
            Next i
            ' Index 0 is selected only when items exist, which avoids an out-of-range error for a
            ' year with no entries.
            If cmb会計名.Items.Count > 0 Then
                cmb会計名.SelectedIndex = 0
            End If

        End Using

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        '変数初期化
        Dim wkflg As Wflg
        wkflg.年度 = mdl_nendo
        wkflg.収支区分 = ""
        ' The trimmed combo text is used rather than the selected item, so typed text is passed
        ' through as the account name.
        wkflg.会計名 = cmb会計名.Text.Trim
        wkflg.費目名 = ""
        wkflg.KensuSi = 0    '収入件数
        wkflg.KensuSh = 0    '支出件数
        wkflg.HidukeS = mdl_dateStart
        wkflg.HidukeE = mdl_dateEnd

        Cursor.Current = Cursors.WaitCursor '砂時計
        ' subData作成 writes the counts back into wkflg; with 収支区分 left empty, only KensuSi is set.
        subData作成(wkflg)
        Cursor.Current = Cursors.Default

        ' KensuSi counts every work-table row, totals included, so it is zero only when no detail
        ' rows matched.
        If wkflg.KensuSi > 0 Then
            Me.Close()
            Dim f2 As New frmKinsenSuitoBoChk
            f2.prKaikeiKbn = ""
            f2.prName = wkflg.会計名
            f2.ShowDialog()
        Else
            MessageBox.Show("該当データはありません。", "確認")
        End If

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()

    End Sub
    Private Sub subData作成(ByRef pr収支 As Wflg)
        '********************************************
        '名称　 ： サブルーチン
        '機能　 ：表示データ作成
        '引数　 ：
        '戻り値 ：
        '備考　 ：
        '********************************************
        Dim sql As String
        Dim wdb As clsDB
        Dim wkou As String
        Dim i As Integer
        wkou = ""

        Using wconn As New OleDbConnection
            Using wcom As New OleDbCommand
                Using wconnL As New OleDbConnection
                    wconn.ConnectionString = mdl_conn
                    wconn.Open()

                    wconnL.ConnectionString = mdl_connLocal
                    wconnL.Open()
                    ' A name containing 同一通帳 stands for a group: every 項 registered under it for
                    ' the year is gathered into a quoted, comma-separated list for the IN clause,
                    ' e.g. 'A','B'. Otherwise the trimmed name alone is quoted. Single quotes
                    ' inside values are doubled in both cases.
                    If pr収支.会計名.IndexOf("同一通帳") > -1 Then
                        sql = "select 項 from 同一通帳管理 where 同一通帳管理='" & pr収支.会計名.Replace("'", "''") & "'"
                        sql += " and 年度=" & mdl_nendo + mdl_西暦開始年
                        wdb = New clsDB(sql)
                        wdb.pConn = wconn
                        wdb.read()
                        wkou = ""
                        Dim ii As Integer
                        For ii = 0 To wdb.pTable.Rows.Count - 1
                            If wkou <> "" Then
                                wkou = wkou + ","
                            End If
                            wkou &= "'" & wdb.pTable.Rows(ii).Item(0).ToString.Replace("'", "''") & "'"
                        Next
                    Else
                        wkou = "'" & pr収支.会計名.Trim.Replace("'", "''") & "'"
                    End If

                    ' The work table lives on the local connection and is emptied first so that
                    ' each run starts from nothing, while 会計管理 is read from the main connection.
                    sql = "delete from wk金銭出納簿"
                    wcom.Connection = wconnL
                    wcom.CommandText = sql
                    wcom.ExecuteNonQuery()

                    '抽出データ作成
                    '金銭出納簿残高マイナス対応
                    sql = "select * from 会計管理"
                    sql += " where (収支='支出' or 収支='収入')"
                    sql += " and 項 in (" & wkou.Trim & ")"
                    sql += " and 西暦年度=" & mdl_nendo + mdl_西暦開始年
                    ' Ordering by date and then SEQ fixes the order in which the running balance
                    ' and the SEQ numbers are assigned.
                    sql += " order by 年月日,SEQ"

                    wdb = New clsDB(sql)
                    wdb.pConn = wconn
                    wdb.read()
                    Dim cnt As Long
                    Dim zan As Decimal
                    cnt = 0
                    zan = 0D
                    For i = 0 To wdb.pTable.Rows.Count - 1
                        ' SEQ steps by 10 (10, 20, 30…), which leaves gaps for the subtotal and
                        ' cumulative rows added later at SEQ+7 and SEQ+9.
                        cnt = cnt + 10
                        ' Running balance: income of 1000 followed by an expense of 300 gives zan
                        ' 1000 and then 700; it may go negative.
                        zan = zan + (CDec(wdb.pTable.Rows(i).Item("収入額")) - CDec(wdb.pTable.Rows(i).Item("支出額")))

                        ' Values are positional, so their order must match the column order of
                        ' wk金銭出納簿; the fixed 0,0,2 follow the balance and SEQ.
                        sql = "insert into wk金銭出納簿 values(" & wdb.pTable.Rows(i).Item("年度")
                        sql &= ",#" & wdb.pTable.Rows(i).Item("年月日") & "#,'" _
                            & wdb.pTable.Rows(i).Item("会計名コード").ToString.Replace("'", "''")
                        sql &= "','" & wdb.pTable.Rows(i).Item("項").ToString.Replace("'", "''") & "','" & wdb.pTable.Rows(i).Item("目").ToString.Replace("'", "''") _
                          & "','" & wdb.pTable.Rows(i).Item("節").ToString.Replace("'", "''")
                        sql &= "','" & wdb.pTable.Rows(i).Item("摘要").ToString.Replace("'", "''")

                        sql = sql & "'," & CDec(wdb.pTable.Rows(i).Item("収入額")) & "," & CDec(wdb.pTable.Rows(i).Item("支出額"))
                        sql = sql & "," & zan & "," & cnt
                        sql = sql + ",0,0,2"
                        ' Amounts are formatted with #,### (zero becomes an empty string),
                        ' left-padded with ten spaces and passed to RightB with a width of 10 for
                        ' the text columns.
                        sql = sql + ",'" + RightB(Space(10) + CDec(wdb.pTable.Rows(i).Item("収入額")).ToString("#,###").Trim(), 10)
                        sql = sql + "','" + RightB(Space(10) + CDec(wdb.pTable.Rows(i).Item("支出額")).ToString("#,###").Trim(), 10)
                        sql = sql + "','" + RightB(Space(10) + zan.ToString("#,###").Trim(), 10)

                        ' This text copy of 摘要 is cut to its first 18 characters; the full 摘要 was
                        ' already stored earlier in the same row.
                        If wdb.pTable.Rows(i).Item("摘要").ToString.Trim.Length > 18 Then
                            sql = sql + "','" + Mid(wdb.pTable.Rows(i).Item("摘要").ToString.Trim, 1, 18).Replace("'", "''")
                        Else
                            sql = sql + "','" + wdb.pTable.Rows(i).Item("摘要").ToString.Trim.Replace("'", "''")
                        End If

                        sql &= "','" & wdb.pTable.Rows(i).Item("年")
                        sql &= "','" & wdb.pTable.Rows(i).Item("月")
                        sql &= "','" & wdb.pTable.Rows(i).Item("日")
                        sql = sql + "')"


                        wcom.CommandText = sql
                        wcom.ExecuteNonQuery()
                    Next i


                    '合計データ作成
                    '金銭出納簿残高マイナス対応
                    sql = "select * from wk金銭出納簿 order by SEQ"
                    wdb = New clsDB(sql)
                    wdb.pConn = wconnL
                    wdb.read()
                    Dim RuiSI As Decimal
                    Dim RuiSH As Decimal
                    Dim KeiSI As Decimal
                    Dim KeiSh As Decimal
                    RuiSI = 0
                    RuiSH = 0
                    KeiSI = 0
                    KeiSh = 0
                    With wdb.pTable
                        For i = 0 To .Rows.Count - 1
                            ' The highest SEQ in the row's calendar month marks the month's last
                            ' detail row, which is where the totals go.
                            sql = "select max(SEQ) from wk金銭出納簿 where MONTH(年月日)="
                            sql = sql & CDate(.Rows(i).Item("年月日")).Month
                            sql = sql & " and YEAR(年月日)="
                            sql = sql & CDate(.Rows(i).Item("年月日")).Year
                            wdb = New clsDB(sql)
                            wdb.pConn = wconnL
                            wdb.read()
                            Dim MaxMonth As Integer
                            MaxMonth = wdb.pTable.Rows(0).Item(0)

                            sql = "select max(SEQ) from wk金銭出納簿"
                            wdb = New clsDB(sql)
                            wdb.pConn = wconnL
                            wdb.read()
                            Dim Maxyear As Integer
                            Maxyear = wdb.pTable.Rows(0).Item(0)

                            ' The Rui totals run across the whole period, while the Kei totals are
                            ' reset after each month.
                            RuiSI = RuiSI + CDec(.Rows(i).Item("収入額"))
                            KeiSI = KeiSI + CDec(.Rows(i).Item("収入額"))
                            RuiSH = RuiSH + CDec(.Rows(i).Item("支出額"))
                            KeiSh = KeiSh + CDec(.Rows(i).Item("支出額"))

                            ' Example: if April's rows are SEQ 10, 20 and 30, the month maximum is
                            ' 30, so at row 30 a subtotal with SEQ 37 and a cumulative row with
                            ' SEQ 39 are inserted, sorting before May's first row at 40. They
                            ' reuse the row's date, so they stay within the same month.
                            If MaxMonth = .Rows(i).Item("SEQ") Then
                                Dim wstu As String
                                ' The month number is padded to two characters and converted to
                                ' full-width for the label.
                                wstu = StrConv(RightB("  " & CInt(.Rows(i).Item("月")).ToString, 2), vbWide)
                                '小計追加
                                sql = "insert into wk金銭出納簿 values(" & .Rows(i).Item("年度")
                                sql &= ",#" & .Rows(i).Item("年月日") & "#,'"
                                sql &= "','"
                                sql = sql & "','','','　　　　　（小　計）',0,0,0," & CLng(.Rows(i).Item("SEQ")) + 7 & ",0,0,2"
                                ' #,##0 shows zero as 0, unlike the detail rows; the balance
                                ' column of the subtotal is filled with padding only.
                                sql = sql + ",'" + RightB(Space(10) + KeiSI.ToString("#,##0").Trim(), 10)
                                sql = sql + "','" + RightB(Space(10) + KeiSh.ToString("#,##0").Trim(), 10)
                                sql = sql + "','" + RightB(Space(10) + 0.ToString("#,###").Trim(), 10)
                                sql = sql & "','　　　　　　　　（" & wstu & "月分　計）"
                                sql = sql + "','','','')"
                                wcom.CommandText = sql
                                wcom.ExecuteNonQuery()
                                KeiSI = 0
                                KeiSh = 0
                                '累計追加
                                sql = "insert into wk金銭出納簿 values(" & .Rows(i).Item("年度")
                                sql &= ",#" & .Rows(i).Item("年月日") & "#,'"
                                sql &= "','"
                                sql = sql & "','','','　　　　　（累　計）',0,0,0," & CLng(.Rows(i).Item("SEQ")) + 9 & ",0,0,2"
                                sql = sql + ",'" + RightB(Space(10) + RuiSI.ToString("#,##0").Trim(), 10)
                                sql = sql + "','" + RightB(Space(10) + RuiSH.ToString("#,##0").Trim(), 10)
                                ' The cumulative balance is total income minus total expense.
                                sql = sql + "','" + RightB(Space(10) + (RuiSI - RuiSH).ToString("#,##0").Trim(), 10)
                                sql = sql & "','　　　　　　　　　　　（累　計）"
                                sql = sql + "','','','')"

                                wcom.CommandText = sql
                                wcom.ExecuteNonQuery()
                            End If
                        Next i
                    End With

                    'ページ、行編集
                    Dim Maxline As Integer
                    Dim Page As Integer
                    Dim Line As Integer
                    Maxline = 40
                    Line = 0
                    Page = 0

                    sql = "select SEQ,PAGE,GYO,LINE,項,年月日 from wk金銭出納簿 order by SEQ"
                    wdb = New clsDB(sql)
                    wdb.pConn = wconnL
                    wdb.read()
                    With wdb.pTable
                        ' The count includes both detail rows and inserted total rows.
                        If pr収支.収支区分 = "" Then
                            '件数カウント
                            pr収支.KensuSi = .Rows.Count
                        Else
                            '件数カウント
                            pr収支.KensuSh = .Rows.Count
                        End If
                        Page = 1
                        For i = 0 To .Rows.Count - 1
                            Line = Line + 1
                            If Line > Maxline Then
                                Line = 1
                                Page = Page + 1
                            End If

                            ' Rows are matched by SEQ, which stays distinct because detail rows
                            ' are multiples of 10 and total rows sit at +7 and +9.
                            sql = "update wk金銭出納簿 set PAGE=" & Page & ",GYO=" & Line
                            sql = sql & " where SEQ=" & .Rows(i).Item("SEQ")
                            wcom.CommandText = sql
                            wcom.ExecuteNonQuery()
                        Next i
                    End With
                End Using
            End Using
        End Using
    End Sub

End Class
