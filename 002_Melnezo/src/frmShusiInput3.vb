''' <summary>
''' Enters, edits and deletes one row of 会計管理 through OleDb, using the connection string mdl_conn.
''' Load reads 元号マスタ and clears the boxes. When prSeq is above zero, Load also fills the boxes from
''' the stored row, which sets the StrZen fields that Button7 prints. txt_Validating checks ranges
''' and, for the code box, fetches 項/目/節/収支 from 会計科目マスタ, then enables Button12 only when 年度, 年, 月,
''' 日 and コード are all numeric. Button12 inserts or updates the row and logs the change with sub履歴登録;
''' Button3 deletes it after asking for a reason. prSeq must be set before the form is shown,
''' because Load reads it.
''' </summary>
Public Class frmShusiInput3
    ''' <summary>
    ''' Shared scratch text for queries; each method overwrites it before use, so no query text
    ''' carries over between methods.
    ''' </summary>
    Dim sqlstr As String
    ''' <summary>
    ''' SEQ of the 会計管理 row being edited; zero means a new entry. Load, Button3 and Button12 all
    ''' branch on it, and Button12 closes the form after saving only when it is above zero.
    ''' </summary>
    Dim wSeq As Decimal
    Public Property prSeq() As Decimal
        Get
            Return wSeq
        End Get
        Set(ByVal Value As Decimal)
            wSeq = Value
        End Set
    End Property

    ''' <summary>
    ''' Read only by Button5, which passes it to frmSelect when a code is being chosen.
    ''' </summary>
    Dim wKaikeiKbn As String
    Public Property prKaikeiKbn() As String
        Get
            Return wKaikeiKbn
        End Get
        Set(ByVal Value As String)
            wKaikeiKbn = Value
        End Set
    End Property

    ''' <summary>
    ''' Holds the row read by sub修正データ表示. Button3 and the update branch of Button12 read Rows(0)
    ''' from it, so they depend on Load having filled it, which Load does whenever prSeq is above
    ''' zero.
    ''' </summary>
    Dim wTable As New DataTable
    ''' <summary>
    ''' Copy of 元号マスタ. Button12 searches it for the 開始西暦年 of the era shown in lbl和暦.
    ''' </summary>
    Dim wTable和暦 As New DataTable
    ''' <summary>
    ''' Routes F1, F2, F3, F5, F7, F9 and F12 to the matching buttons. Each key acts only while its
    ''' button is enabled, so the keyboard cannot bypass the enabling done in Load, txt_Enter and
    ''' txt_Validating. The handlers are passed Nothing as e, which none of them reads.
    ''' </summary>
    Private Sub frmShusiInput3_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 AndAlso Button1.Enabled = True Then
            Button1_Click(Me, Nothing)
        End If
        If e.KeyCode = Keys.F2 AndAlso Button2.Enabled = True Then
            Button2_Click(Me, Nothing)
        End If
        If e.KeyCode = Keys.F3 AndAlso Button3.Enabled = True Then
            Button3_Click(Me, Nothing)
        End If
        If e.KeyCode = Keys.F5 AndAlso Button5.Enabled = True Then
            Button5_Click(Me, Nothing)
        End If
        If e.KeyCode = Keys.F7 AndAlso Button7.Enabled = True Then
            Button7_Click(Me, Nothing)
        End If
        If e.KeyCode = Keys.F9 AndAlso Button9.Enabled = True Then
            Button9_Click(Me, Nothing)
        End If
        If e.KeyCode = Keys.F12 AndAlso Button12.Enabled = True Then
            Button12_Click(Me, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Mono validates every box when a form closes and cancels the close on the first refusal; .NET
    ''' validates none when a dialog closes.
    ''' </summary>
    Public Overrides Function ValidateChildren() As Boolean
        ' Per-box checks still run through the Validating handlers whenever focus moves; only the
        ' all-at-once pass is switched off.
        Return True
    End Function
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            ' Loads the picture from the application's startup folder rather than from the working
            ' directory.
            picGazo.ImageLocation = Application.StartupPath & "\nt02.png"

            '接続オブジェクト生成
            mdl_connection = New System.Data.OleDb.OleDbConnection
            ' The module-level connection is only given its string here, not opened; sub修正データ表示
            ' hands it to clsDB for the edit-row query.
            mdl_connection.ConnectionString = mdl_conn
            '画面クリア
            sub画面ｸﾘｱ()

            ' A separate connection reads the era table. Copy keeps wTable和暦 independent of the
            ' clsDB table once the Using block ends.
            Using con As New System.Data.OleDb.OleDbConnection
                con.ConnectionString = mdl_conn
                ''和暦マスター読込み
                sqlstr = "select * from 元号マスタ"
                Dim w和暦 As New clsDB(sqlstr)
                w和暦.pConn = con
                w和暦.read()
                wTable和暦 = w和暦.pTable.Copy
            End Using

            txt年度.Text = mdl_nendo
            txt年度.ReadOnly = True     '年度は変更できないように
            ' 年 holds the year counted from mdl_西暦開始年; with a start of 2018 and a current year of
            ' 2025 it shows 7. txt_Validating later accepts only 1 to 99.
            txt年.Text = Today.Year - mdl_西暦開始年
            txt月.Text = ""
            txt日.Text = ""
            lbl和暦.Text = mdl_gengo

            ' Editing replaces the defaults above with the stored 元号, 年度 and date.
            If wSeq > 0 Then
                '------------------------------------
                '修正データ表示
                '------------------------------------
                sub修正データ表示()
            End If
            ' Same test as at the end of txt_Validating. On a new entry 月 and 日 are blank, so F12
            ' stays disabled until those boxes pass validation.
            If IsNumeric(txt年度.Text) AndAlso IsNumeric(txt年.Text) AndAlso IsNumeric(txt月.Text) AndAlso IsNumeric(txt日.Text) AndAlso IsNumeric(txtコード.Text) Then
                Button12.Enabled = True
            Else
                Button12.Enabled = False
            End If
            ' Delete is offered only for an existing row. The advance-settlement print is offered
            ' only when txt収支, filled by the code lookup during sub修正データ表示, reads 支出.
            If prSeq > 0 Then
                Button3.Enabled = True
                If txt収支.Text = "支出" Then
                    Button7.Enabled = True
                Else
                    Button7.Enabled = False
                End If
            Else
                Button3.Enabled = False
                Button7.Enabled = False
            End If

            ' Shows the same mdl_dateStart–mdl_dateEnd bounds that Button12 reports on a
            ' date-range error and uses in its 伝番 query.
            Label16.Text = "入力可能期間 ： " & mdl_dateStart.ToString("yyyy/MM/dd") & "～" & mdl_dateEnd.ToString("yyyy/MM/dd")
        Catch ex As Exception
            ' A load error is only reported; the form still opens with whatever was filled before
            ' the failure.
            MessageBox.Show(ex.Message, "Form1_Loadでエラー")
        End Try
    End Sub
    ''' <summary>
    ''' Blanks only controls whose exact type is TextBoxEx and that sit directly in Me.Controls.
    ''' Boxes inside containers, or of a derived type, are left as they are.
    ''' </summary>
    Private Sub sub画面ｸﾘｱ()
        '-------------------------------------------------------------------------
        '   画面クリア
        '           [IN]
        '-------------------------------------------------------------------------

        For Each ctl As Control In Me.Controls
            'txt年度、txt年、txt月、txt日はそのまま残す
            Select Case ctl.Name
                ' Empty case: the 年度 and date boxes keep their values so consecutive entries reuse
                ' the same date.
                Case "txt年度", "txt年", "txt月", "txt日"
                Case Else
                    If ctl.GetType Is GetType(TextBoxEx) Then
                        ctl.Text = ""
                    End If
            End Select
        Next
        lbl項.Text = ""
        lbl目.Text = ""
        lbl節.Text = ""
        ' Amounts reset to "0" rather than blank so the numeric comparisons in Button12's input
        ' check still work.
        txt収入額.Text = "0"
        txt支出額.Text = "0"
    End Sub
    Private Sub sub会計名表示()
        '-------------------------------------------------------------------------------
        '   会計名処理
        '           [IN]
        '-------------------------------------------------------------------------------

    End Sub
    Private Sub sub修正データ表示()
        '-------------------------------------------------------------------------
        '   修正データ表示
        '           [IN]
        '-------------------------------------------------------------------------
        sqlstr = "select * from 会計管理 where SEQ=" & wSeq
        ' Reads through mdl_connection, which Load set up before calling this method.
        Dim w会計管理 As New clsDB(sqlstr)
        w会計管理.pConn = mdl_connection
        w会計管理.read()
        wTable = w会計管理.pTable
        ' When no row matches the SEQ, the boxes keep the values Load put there.
        If wTable.Rows.Count > 0 Then
            lbl和暦.Text = wTable.Rows(0).Item("元号")
            txt年度.Text = wTable.Rows(0).Item("年度")
            txt年.Text = wTable.Rows(0).Item("年")
            txt月.Text = wTable.Rows(0).Item("月")
            txt日.Text = wTable.Rows(0).Item("日")
            txtコード.Text = wTable.Rows(0).Item("会計名コード")
            ' Running the code box's Validating here fills 項/目/節/収支 and enables the matching
            ' amount box. The fresh CancelEventArgs means a refusal has no effect during loading.
            txt_Validating(txtコード, New System.ComponentModel.CancelEventArgs)
            txt摘要.Text = wTable.Rows(0).Item("摘要")
            ' A DBNull 摘要2 gives an empty ToString, so this test covers both null and empty and
            ' keeps DBNull out of the Text assignment.
            If wTable.Rows(0).Item("摘要2").ToString.Length = 0 Then
                txt摘要2.Text = ""
            Else
                txt摘要2.Text = wTable.Rows(0).Item("摘要2")
            End If

            txt支払先.Text = wTable.Rows(0).Item("支払先")
            txt収入額.Text = wTable.Rows(0).Item("収入額")
            ' Nothing is passed for e because the amount branch of txt_Validating never touches e.
            ' That branch formats the value with "#,##0", so 12345 shows as 12,345.
            txt_Validating(txt収入額, Nothing)
            txt支出額.Text = wTable.Rows(0).Item("支出額")
            txt_Validating(txt支出額, Nothing)

            '----------------------------------------------------------
            ' 前渡精算用データ編集
            '----------------------------------------------------------
            '年度次
            StrZen1年度 = wTable.Rows(0).Item("元号") & " " & wTable.Rows(0).Item("年度").ToString
            '伝票NO
            StrZen2No = wTable.Rows(0).Item("伝番").ToString

            '収入支出年月日
            StrZen3年月日 = CDate(wTable.Rows(0).Item("年月日")).ToString("yyyy/MM/dd")
            '摘要
            StrZen4摘要 = wTable.Rows(0).Item("摘要")

            '摘要２
            If wTable.Rows(0).Item("摘要2").ToString.Length = 0 Then
                ' The same DBNull guard as for txt摘要2 above.
                StrZen4摘要2 = ""
            Else
                StrZen4摘要2 = wTable.Rows(0).Item("摘要2")
            End If

            '金額出力
            StrZen5金額 = CDec(wTable.Rows(0).Item("支出額")).ToString("#,##0")



        End If

    End Sub

    ''' <summary>
    ''' Set only by sub修正データ表示 from the stored row and read only by Button7, so they stay Nothing on
    ''' a new entry. 年度 is the 元号, a space and the 年度; the amount is 支出額 formatted "#,##0", so 1500
    ''' becomes "1,500".
    ''' </summary>
    Dim StrZen1年度, StrZen2No, StrZen3年月日, StrZen4摘要, StrZen4摘要2, StrZen5金額 As String
    ''' <summary>
    ''' When any row has 支出調書 set to 1, this form is hidden while frmPrnChosho runs modally, then
    ''' shown again. It closes in every case. Button12 also calls this after an edit.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        '-------------------------------------------------------------------------
        '   終了ボタン処理
        '           [IN]
        '-------------------------------------------------------------------------
        If fnc調書ﾌﾗｸﾞﾁｪｯｸ() = True Then
            Me.Visible = False
            Dim f As New frmPrnChosho
            f.ShowDialog()
            Me.Visible = True
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Tests the whole 会計管理 table with no year or SEQ filter. Because Button12's update sets
    ''' 支出調書=1, after any successful edit this returns True.
    ''' </summary>
    Private Function fnc調書ﾌﾗｸﾞﾁｪｯｸ() As Boolean
        '-------------------------------------------------------------------------
        '   支出調書フラグチェック(支出調書=1ならTrue)
        '           [IN]
        '-------------------------------------------------------------------------
        Using con = New System.Data.OleDb.OleDbConnection
            con.ConnectionString = mdl_conn
            sqlstr = "select * from 会計管理 where 支出調書=1"
            Dim w会計管理 As New clsDB(sqlstr)
            w会計管理.pConn = con
            w会計管理.read()
            If w会計管理.pTable.Rows.Count > 0 Then
                Return True
            Else
                Return False
            End If
        End Using

    End Function
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        '-------------------------------------------------------------------------
        '   画面クリアボタン処理
        '           [IN]
        '-------------------------------------------------------------------------
        sub画面ｸﾘｱ()
        txt年度.Text = mdl_nendo
        txt年.Text = Today.Year - mdl_西暦開始年
        txt年.Select()
    End Sub
    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        '-------------------------------------------------------------------------
        '   削除ボタン処理
        '           [IN]
        '-------------------------------------------------------------------------
        Dim msgStr As String = ""
        ' The same guard as the button's enabling in Load; the confirmation must be answered Yes
        ' before anything is removed.
        If prSeq > 0 Then
            If MessageBox.Show("本当に削除しますか？", "確認", MessageBoxButtons.YesNo) = DialogResult.Yes Then

                Try
                    Using con As New System.Data.OleDb.OleDbConnection
                        Using icmd As New System.Data.OleDb.OleDbCommand

                            con.ConnectionString = mdl_conn
                            con.Open()

                            icmd.Connection = con

                            ' Removes the one row with this SEQ.
                            sqlstr = "delete from 会計管理 where SEQ=" & prSeq

                            icmd.CommandText = sqlstr

                            ' The history text is built from wTable, the row as loaded, not from
                            ' the current boxes. If the delete throws, no history is written and
                            ' the form stays open.
                            icmd.ExecuteNonQuery()

                            '履歴メッセージ編集
                            msgStr = "(項:" & wTable.Rows(0).Item("項").ToString & ")"
                            msgStr = msgStr & "(目:" & wTable.Rows(0).Item("目").ToString & ")"
                            msgStr = msgStr & "(節:" & wTable.Rows(0).Item("節").ToString & ")"
                            msgStr = msgStr & "(伝票番号:" & wTable.Rows(0).Item("伝番").ToString & ")"
                            msgStr = msgStr & "(年月日:" & CDate(wTable.Rows(0).Item("年月日")).ToShortDateString & ")"
                            msgStr = msgStr & "(収支:" & wTable.Rows(0).Item("収支").ToString & ")"
                            ' The amount shown is the side matching the stored 収支; any other 収支
                            ' value falls to 支出額.
                            If wTable.Rows(0).Item("収支").ToString = "収入" Then
                                msgStr = msgStr & "(金額:" & CDec(wTable.Rows(0).Item("収入額")).ToString("#,##0") & ")"
                            Else
                                msgStr = msgStr & "(金額:" & CDec(wTable.Rows(0).Item("支出額")).ToString("#,##0") & ")"
                            End If
                            ' 摘要 is cut to its first 10 characters; shorter text is kept whole, so
                            ' Substring never runs past the end.
                            If wTable.Rows(0).Item("摘要").ToString.Length >= 10 Then
                                msgStr = msgStr & "(摘要:" & wTable.Rows(0).Item("摘要").ToString.Substring(0, 10) & ")"
                            Else
                                msgStr = msgStr & "(摘要:" & wTable.Rows(0).Item("摘要").ToString & ")"
                            End If
                            msgStr = msgStr & "を削除　理由→"

                            '削除理由入力
                            Dim f As New frmMsgInput
                            ' The delete has already run by this point, so leaving the reason
                            ' dialog empty only shortens the logged text.
                            f.ShowDialog()
                            msgStr = msgStr & f.prMsgStr
                            f.Dispose()
                            ' The history title is the form caption followed by の削除, which
                            ' separates deletions from saves that use the bare caption.
                            sub履歴登録(msgStr, Me.Text & "の削除")

                        End Using
                    End Using
                    ' Reached only when the delete and logging succeed; on an error the message
                    ' shows and the form stays open.
                    Me.Close()
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "削除エラー")
                End Try

            End If
        End If
    End Sub
    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click
        '-------------------------------------------------------------------------
        '   未定ボタン処理
        '           [IN]
        '-------------------------------------------------------------------------

    End Sub
    ''' <summary>
    ''' Acts on whichever box was entered last, as recorded in lbl位置 by txt_Enter. txt_Enter enables
    ''' Button5 only for the code, 摘要 and 支払先 boxes, so these three cases cover every way to reach
    ''' here.
    ''' </summary>
    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click
        '-------------------------------------------------------------------------
        '   コード、摘要処理
        '-------------------------------------------------------------------------
        Select Case lbl位置.Text
            Case "txt摘要"
                Dim w As New frmSelect
                w.prType = 2
                w.ShowDialog()
                ' The box changes only when a choice was made in the picker; cancelling leaves the
                ' text as it was.
                If w.prSentaku = True Then
                    txt摘要.Text = w.prName
                End If
                txt摘要.Select()
                txt摘要.SelectAll()
            Case "txt支払先"
                Dim w As New frmSelect
                w.prType = 1
                w.ShowDialog()
                If w.prSentaku = True Then
                    txt支払先.Text = w.prName
                End If
                txt支払先.Select()
                txt支払先.SelectAll()
                If w.prSentaku = True Then
                    ' After a pick, focus moves on as TAB does (Mono's SendKeys reaches no window). For
                    ' the code box this triggers its Validating, which loads 項/目/節/収支.
                    Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                End If
            ' The code picker is given wKaikeiKbn and returns the code in prCodeS rather than
            ' prName.
            Case "txtコード"
                Dim w As New frmSelect
                w.prType = 3
                w.prKaikeiKbn = wKaikeiKbn
                w.ShowDialog()
                If w.prSentaku = True Then
                    txtコード.Text = w.prCodeS
                End If
                txtコード.Select()
                txtコード.SelectAll()
                If w.prSentaku = True Then
                    Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                End If
        End Select
    End Sub

    Private Sub Button6_Click(sender As System.Object, e As System.EventArgs) Handles Button6.Click
        '-------------------------------------------------------------------------
        '   未定ボタン処理
        '           [IN]
        '-------------------------------------------------------------------------


    End Sub
    ''' <summary>
    ''' Builds a one-row DataTable for frmPrnZento. 項/目/節 come from the labels, while the other
    ''' columns come from the StrZen fields, which were fixed when the row was loaded.
    ''' </summary>
    Private Sub Button7_Click(sender As System.Object, e As System.EventArgs) Handles Button7.Click
        '-------------------------------------------------------------------------
        '   資金前渡精算書処理　ボタン処理
        '           [IN]
        '-------------------------------------------------------------------------

        Dim tbl As New DataTable
        tbl.Columns.Add("Nendo", System.Type.GetType("System.String"))
        tbl.Columns.Add("DenNo", System.Type.GetType("System.String"))
        tbl.Columns.Add("Kou", System.Type.GetType("System.String"))
        tbl.Columns.Add("Moku", System.Type.GetType("System.String"))
        tbl.Columns.Add("Setu", System.Type.GetType("System.String"))
        ' The column is typed DateTime while StrZen3年月日 is a "yyyy/MM/dd" string; the DataRow
        ' converts the string on assignment.
        tbl.Columns.Add("SisyutuYMD", System.Type.GetType("System.DateTime"))
        tbl.Columns.Add("Tekiyo", System.Type.GetType("System.String"))
        tbl.Columns.Add("Tekiyo2", System.Type.GetType("System.String"))
        tbl.Columns.Add("SisyutuKingaku", System.Type.GetType("System.String"))
        ' Column names here must match what frmPrnZento reads from AllPrintTbl.
        Dim r As DataRow = tbl.NewRow
        r.Item("Nendo") = StrZen1年度                                          '年度
        r.Item("DenNo") = StrZen2No                                            '伝票番号
        r.Item("Kou") = lbl項.Text.Trim                                                              '項
        r.Item("Moku") = lbl目.Text.Trim                                                              '目
        r.Item("Setu") = lbl節.Text.Trim                                                             '節
        r.Item("SisyutuYMD") = StrZen3年月日                              '支出（収入）年月日
        r.Item("Tekiyo") = StrZen4摘要                                             '摘要
        r.Item("Tekiyo2") = StrZen4摘要2                                           '摘要２
        r.Item("SisyutuKingaku") = StrZen5金額                               '支出額
        tbl.Rows.Add(r)

        Dim w As New frmPrnZento
        w.AllPrintTbl = tbl
        w.ShowDialog()

    End Sub
    Private Sub Button8_Click(sender As System.Object, e As System.EventArgs) Handles Button8.Click
        '-------------------------------------------------------------------------
        '   選択ボタン処理
        '           [IN]
        '-------------------------------------------------------------------------


    End Sub
    Private Sub Button9_Click(sender As System.Object, e As System.EventArgs) Handles Button9.Click
        '-------------------------------------------------------------------------
        '   伝票検索ボタン処理
        '           [IN]
        '-------------------------------------------------------------------------
        MessageBox.Show("伝票検索画面")
        txt年.Select()
    End Sub
    Private Sub Button10_Click(sender As System.Object, e As System.EventArgs) Handles Button10.Click
        '-------------------------------------------------------------------------
        '   未定ボタン処理
        '           [IN]
        '-------------------------------------------------------------------------


    End Sub
    Private Sub Button11_Click(sender As System.Object, e As System.EventArgs) Handles Button11.Click
        '-------------------------------------------------------------------------
        '   未定ボタン処理
        '           [IN]
        '-------------------------------------------------------------------------


    End Sub
    Private Sub Button12_Click(sender As System.Object, e As System.EventArgs) Handles Button12.Click
        '-------------------------------------------------------------------------
        '   登録ボタン処理
        '           [IN]
        '-------------------------------------------------------------------------

        Try
            Dim wNewSeq As Decimal
            Dim wd As String
            Dim wデータ As Decimal
            Dim wLog As String
            Dim wUpdateFlg As Boolean

            Dim wStartNen As Integer
            ' When more than one era row matched, the last would win. With no match wStartNen
            ' stays 0. Example: era start 2019, 年 5, 月 4, 日 1 gives "2024/4/1" for the range
            ' check, because String + Integer adds numerically.
            For ii = 0 To wTable和暦.Rows.Count - 1
                If wTable和暦.Rows(ii).Item("元号") = lbl和暦.Text Then
                    wStartNen = wTable和暦.Rows(ii).Item("開始西暦年")
                End If
            Next

            '年月日範囲チェック
            If fnc年度内日付chk(CDate((txt年.Text.Trim + wStartNen) & "/" & txt月.Text.Trim & "/" & txt日.Text.Trim)) = False Then
                ' Entry stops here, so no database work is done for a date outside the period.
                MessageBox.Show("日付入力が範囲外です。" & vbCrLf & mdl_dateStart.ToString("yyyy/MM/dd") & "～" & mdl_dateEnd.ToString("yyyy/MM/dd") & "が有効です。", "日付範囲エラー")
                txt年.Select()
                Exit Sub
            End If

            '入力チェック
            If txt収支.Text = "収入" And txt収入額.Text = 0 Or txt収支.Text = "支出" And txt支出額.Text = 0 Or txt摘要.Text = "" Then
                ' And binds tighter than Or, so this rejects 収入 with a zero 収入額, 支出 with a zero
                ' 支出額, or an empty 摘要, in any combination.
                MessageBox.Show("収入額または支出額、摘要は入力してください。", "確認")
                Exit Sub
            End If

            ' Focus moves before saving, so Validating of the current box runs first. When it refuses,
            ' focus stays in that box and nothing is saved.
            txt年.Select()
            ' Runs after the date and input checks, so a box still in error blocks saving without
            ' a second message from this method.
            If Me.ActiveControl IsNot txt年 Then Exit Sub

            Using con As New System.Data.OleDb.OleDbConnection
                Using icmd As New System.Data.OleDb.OleDbCommand

                    con.ConnectionString = mdl_conn
                    con.Open()

                    icmd.Connection = con

                    '新規追加連番取得
                    sqlstr = "select max(SEQ) as maxNo from 会計管理"
                    ' The new SEQ is the table-wide maximum plus one, or 1 when the table is empty
                    ' and max returns NULL; a maximum of 57 gives 58. It is computed on updates
                    ' too but used only by the insert and its log.
                    Dim w As New clsDB(sqlstr)
                    w.pConn = con
                    w.read()
                    If IsDBNull(w.pTable.Rows(0).Item("maxNo")) = True Then
                        wNewSeq = 1
                    Else
                        wNewSeq = CLng(w.pTable.Rows(0).Item("maxNo")) + 1
                    End If


                    '伝票番号取得
                    wデータ = 0
                    ' 伝番 counts separately for each 項/目/節/収支 group within
                    ' mdl_dateStart–mdl_dateEnd and the 西暦年度. With 年度 6 and mdl_西暦開始年 2018 the
                    ' year is 2024. OleDb binds ? by position, so the four parameters must stay in
                    ' this order.
                    sqlstr = "select max(伝番) as max伝番 from 会計管理 where 項=? and 目=? and 節=? and 収支=? and (年月日 between #" & mdl_dateStart & "# and #" & mdl_dateEnd & "#)"
                    sqlstr = sqlstr & " and 西暦年度=" & CInt(txt年度.Text.Trim) + mdl_西暦開始年
                    Dim w伝票Table As New DataTable
                    Using scmd As New System.Data.OleDb.OleDbCommand(sqlstr, con)
                        scmd.Parameters.AddWithValue("?", lbl項.Text)
                        scmd.Parameters.AddWithValue("?", lbl目.Text)
                        scmd.Parameters.AddWithValue("?", lbl節.Text)
                        scmd.Parameters.AddWithValue("?", txt収支.Text)
                        Using da As New System.Data.OleDb.OleDbDataAdapter(scmd)
                            da.Fill(w伝票Table)
                        End Using
                    End Using
                    ' The first slip in a group gets 1; otherwise the number is the group's
                    ' maximum plus one.
                    If IsDBNull(w伝票Table.Rows(0).Item("max伝番")) = True Then
                        wデータ = 1
                    Else
                        wデータ = CLng(w伝票Table.Rows(0).Item("max伝番")) + 1
                    End If

                    ' Zero-padded date used in the SQL and in the log. 年 5 with era start 2019, 月
                    ' 4 and 日 1 gives "2024/04/01".
                    wd = (CInt(txt年.Text.Trim) + wStartNen).ToString("0000") & "/" & CInt(txt月.Text.Trim).ToString("00") & "/" & CInt(txt日.Text.Trim).ToString("00")
                    ' The side not matching 収支 is forced to zero, so the saved row carries only
                    ' one amount.
                    If txt収支.Text = "収入" Then
                        txt支出額.Text = "0"
                    ElseIf txt収支.Text = "支出" Then
                        txt収入額.Text = "0"
                    End If
                    ' An update rewrites the editable columns and sets 支出調書 to 1. 元号, 伝番 and SEQ
                    ' are left unchanged. The eight parameters below follow the order of the ?
                    ' marks: コード, 摘要, 摘要2, 支払先, 収支, 項, 目, 節.
                    If prSeq > 0 Then
                        '修正
                        sqlstr = "update 会計管理 set 年度=" & CInt(txt年度.Text)
                        sqlstr = sqlstr & ",年月日=#" & wd & "#"
                        sqlstr = sqlstr & ",会計名コード=?"
                        sqlstr = sqlstr & ",摘要=?,摘要2=?,支払先=?"
                        sqlstr = sqlstr & ",収入額=" & CDec(txt収入額.Text.Trim) & ",支出額=" & CDec(txt支出額.Text.Trim)
                        sqlstr = sqlstr & ",収支=?,項=?"
                        sqlstr = sqlstr & ",目=?,節=?"
                        sqlstr = sqlstr & ",年='" & CInt(txt年.Text.Trim) & "',月='" & CInt(txt月.Text.Trim) & "',日='" & CInt(txt日.Text.Trim) & "'"
                        sqlstr = sqlstr & ",支出調書=1"
                        sqlstr = sqlstr & " where SEQ=" & prSeq
                        icmd.Parameters.AddWithValue("?", txtコード.Text.Trim)
                        icmd.Parameters.AddWithValue("?", txt摘要.Text.Trim)
                        icmd.Parameters.AddWithValue("?", txt摘要2.Text.Trim)
                        icmd.Parameters.AddWithValue("?", txt支払先.Text.Trim)
                        icmd.Parameters.AddWithValue("?", txt収支.Text.Trim)
                        icmd.Parameters.AddWithValue("?", lbl項.Text.Trim)
                        icmd.Parameters.AddWithValue("?", lbl目.Text.Trim)
                        icmd.Parameters.AddWithValue("?", lbl節.Text.Trim)
                    Else
                        '新規
                        sqlstr = "insert into 会計管理 values (" & CInt(txt年度.Text)
                        ' The INSERT has no column list, so the values must follow the table's own
                        ' column order. The literals fill the columns this form does not set. New
                        ' rows store mdl_gengo, the 伝番 from wデータ, and 西暦年度 as 年度 plus mdl_西暦開始年.
                        ' The parameters below follow the ? order: コード, 摘要, 支払先, 収支, 項, 目, 節, 摘要2.
                        sqlstr = sqlstr & ",#" & wd
                        sqlstr = sqlstr & "#,?"
                        sqlstr = sqlstr & ",1,?"
                        sqlstr = sqlstr & ",?"
                        sqlstr = sqlstr & ",0," & CDec(txt収入額.Text.Trim) & "," & CDec(txt支出額.Text.Trim)
                        sqlstr = sqlstr & ",0,0,0,0,'',0,0"
                        sqlstr = sqlstr & "," & wNewSeq & ",0"
                        sqlstr = sqlstr & ",?"

                        sqlstr = sqlstr & ",?"
                        sqlstr = sqlstr & ",?"
                        sqlstr = sqlstr & ",?"

                        sqlstr = sqlstr & ",'" & CInt(txt年.Text.Trim)
                        sqlstr = sqlstr & "','" & CInt(txt月.Text.Trim)
                        sqlstr = sqlstr & "','" & CInt(txt日.Text.Trim)
                        sqlstr = sqlstr & "','" & mdl_gengo
                        sqlstr = sqlstr & "'," & wデータ
                        sqlstr = sqlstr & "," & CInt(txt年度.Text.Trim) + mdl_西暦開始年
                        sqlstr = sqlstr & ",?"
                        sqlstr = sqlstr & ")"
                        icmd.Parameters.AddWithValue("?", txtコード.Text.Trim)
                        icmd.Parameters.AddWithValue("?", txt摘要.Text.Trim)
                        icmd.Parameters.AddWithValue("?", txt支払先.Text)
                        icmd.Parameters.AddWithValue("?", txt収支.Text.Trim)
                        icmd.Parameters.AddWithValue("?", lbl項.Text.Trim)
                        icmd.Parameters.AddWithValue("?", lbl目.Text.Trim)
                        icmd.Parameters.AddWithValue("?", lbl節.Text.Trim)
                        icmd.Parameters.AddWithValue("?", txt摘要2.Text.Trim)
                    End If
                    icmd.CommandText = sqlstr
                    icmd.ExecuteNonQuery()
                    ' Closed explicitly before the history step, so the log call does not run
                    ' while this connection is still open.
                    con.Close()

                End Using
            End Using

            wLog = ""
            wUpdateFlg = False
            ' A new row logs every non-empty value and always sets the flag. An edit logs only
            ' fields that differ from the loaded row; changing 摘要 from A to B adds "(摘要:A → B)",
            ' and an edit that changes nothing writes no history.
            If prSeq = 0 Then
                wLog = "No: " & wNewSeq.ToString & "を登録"
                wUpdateFlg = True
                If wd <> "" Then wLog = wLog & "(年月日:" & CDate(wd).ToString("yyyy/MM/dd") & ")"
                If txtコード.Text <> "" Then wLog = wLog & "(会計名コード:" & txtコード.Text & ")"
                If txt摘要.Text <> "" Then wLog = wLog & "(摘要:" & txt摘要.Text & ")"
                If txt支払先.Text <> "" Then wLog = wLog & "(支払先:" & txt支払先.Text & ")"
                If txt収入額.Text <> "" Then wLog = wLog & "(収入額:" & txt収入額.Text & ")"
                If txt支出額.Text <> "" Then wLog = wLog & "(支出額:" & txt支出額.Text & ")"
            Else
                wLog = "No: " & prSeq.ToString & "を更新"
                ' Compares as dates, so a difference in stored time or text format alone does not
                ' count as a change.
                If CDate(wd) <> CDate(wTable.Rows(0).Item("年月日")) Then
                    wLog = wLog & "(年月日:" & CDate(wTable.Rows(0).Item("年月日")).ToString("yyyy/MM/dd") & " → " & CDate(wd).ToString("yyyy/MM/dd") & ")"
                    wUpdateFlg = True
                End If
                If txtコード.Text <> wTable.Rows(0).Item("会計名コード") Then
                    wLog = wLog & "(会計名コード:" & wTable.Rows(0).Item("会計名コード") & " → " & txtコード.Text & ")"
                    wUpdateFlg = True
                End If
                If txt摘要.Text <> wTable.Rows(0).Item("摘要") Then
                    wLog = wLog & "(摘要:" & wTable.Rows(0).Item("摘要") & " → " & txt摘要.Text & ")"
                    wUpdateFlg = True
                End If
                If txt支払先.Text <> wTable.Rows(0).Item("支払先") Then
                    wLog = wLog & "(支払先:" & wTable.Rows(0).Item("支払先") & " → " & txt支払先.Text & ")"
                    wUpdateFlg = True
                End If
                If txt収入額.Text <> wTable.Rows(0).Item("収入額") Then
                    wLog = wLog & "(収入額:" & wTable.Rows(0).Item("収入額") & " → " & txt収入額.Text & ")"
                    wUpdateFlg = True
                End If
                If txt支出額.Text <> wTable.Rows(0).Item("支出額") Then
                    wLog = wLog & "(支出額:" & wTable.Rows(0).Item("支出額") & " → " & txt支出額.Text & ")"
                    wUpdateFlg = True
                End If
            End If
            If wUpdateFlg = True Then
                sub履歴登録(wLog, Me.Text)
            End If
            ' After saving, the form is cleared for the next entry; an edit then leaves through
            ' Button1, which may show the 調書 print first.
            sub画面ｸﾘｱ()
            txt年.Select()
            If wSeq > 0 Then
                Button1_Click(Me, Nothing)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "F12登録でエラー")
        End Try
    End Sub

    ''' <summary>
    ''' Records the entered box in lbl位置 for Button5. Amount boxes drop their formatting so the raw
    ''' number can be edited, for example 12,345 becomes 12345; Validating adds the commas back on
    ''' leaving.
    ''' </summary>
    Private Sub txt_Enter(sender As System.Object, e As System.EventArgs) Handles txtコード.Enter, txt収支.Enter, txt摘要.Enter, txt支払先.Enter, txt収入額.Enter, txt年度.Enter, txt年.Enter, txt月.Enter, txt日.Enter, txt支出額.Enter, txt摘要2.Enter
        Dim tb As TextBoxEx = sender
        lbl位置.Text = tb.Name
        If lbl位置.Text = "txtコード" Or lbl位置.Text = "txt摘要" Or lbl位置.Text = "txt支払先" Then
            Button5.Enabled = True      '選択ボタン
        Else
            Button5.Enabled = False
        End If
        If tb.Name = "txt収入額" Or tb.Name = "txt支出額" Then
            If IsNumeric(tb.Text) Then
                tb.Text = CDbl(tb.Text).ToString()
            End If
        End If
        tb.SelectAll()
    End Sub

    Private Sub txt年度_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txt年度.KeyPress

    End Sub

    ''' <summary>
    ''' Does nothing when focus is moving to the picker from the code box, or to Close or Clear, so
    ''' those buttons are never blocked by a half-typed value. On the direct call from sub修正データ表示,
    ''' ActiveControl can be Nothing and every check runs.
    ''' </summary>
    Private Sub txt_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtコード.Validating, txt収入額.Validating, txt年度.Validating _
        , txt年.Validating, txt月.Validating, txt日.Validating _
        , txt支出額.Validating
        Try

            If Me.ActiveControl Is Nothing Then
            Else
                If Me.ActiveControl.Name = "Button5" AndAlso lbl位置.Text = "txtコード" Then
                    Exit Sub
                End If
                If Me.ActiveControl.Name = "Button1" Then
                    Exit Sub
                End If
                If Me.ActiveControl.Name = "Button2" Then
                    Exit Sub
                End If
            End If

            Dim tb As TextBoxEx = CType(sender, TextBoxEx)
            If tb.Name = "txt年度" Or tb.Name = "txt年" Or tb.Name = "txt月" Or tb.Name = "txt日" Or tb.Name = "txtコード" Or tb.Name = "txt金額" Then
                ' A non-numeric value is refused before the range checks below, so their CDbl
                ' calls never see text.
                If Not IsNumeric(tb.Text) Then
                    MessageBox.Show("入力が正しくありません(数値外)", tb.Name.Substring(3) & " 入力")
                    e.Cancel = True
                    Exit Sub
                End If
            End If
            If tb.Name = "txt年度" Or tb.Name = "txt年" Then
                ' 年度 and 年 accept 1 to 99 only.
                If Not (CDbl(tb.Text) >= 1 And CDbl(tb.Text) <= 99) Then
                    MessageBox.Show("入力が正しくありません(範囲外)", tb.Name.Substring(3) & " 入力")
                    e.Cancel = True
                    Exit Sub
                End If
            End If
            If tb.Name = "txt月" Then
                If Not (CDbl(tb.Text) >= 1 And CDbl(tb.Text) <= 12) Then
                    MessageBox.Show("入力が正しくありません(範囲外)", tb.Name.Substring(3) & " 入力")
                    e.Cancel = True
                    Exit Sub
                End If
            End If

            If tb.Name = "txt日" Then
                ' The last day of the month comes from the first of the next month minus one day.
                ' With mdl_西暦開始年 2018, 年 6 and 月 2, 2024/02/01 moves to 2024/03/01 and back to the
                ' 29th, so 日 must be 1 to 29. This uses mdl_西暦開始年, not the era start from
                ' wTable和暦.
                Dim d As Date = CDate((mdl_西暦開始年 + CDbl(txt年.Text)) & "/" & txt月.Text & "/01")
                d = d.AddMonths(1)
                Dim d2 As Date = d.AddDays(-1)
                If Not (CDbl(tb.Text) >= 1 And CDbl(tb.Text) <= d2.Day) Then
                    MessageBox.Show("入力が正しくありません(範囲外)", tb.Name.Substring(3) & " 入力")
                    e.Cancel = True
                    Exit Sub
                End If
            End If
            If tb.Name = "txtコード" Then
                ' Codes from 1 to 999999 pass. The lookup below uses mdl_nendo, not the 年度 box,
                ' and takes the first matching row.
                If Not (CDbl(tb.Text) >= 1 And CDbl(tb.Text) <= 999999) Then
                    MessageBox.Show("入力が正しくありません(範囲外)", tb.Name.Substring(3) & " 入力")
                    e.Cancel = True
                    Exit Sub
                End If
                '会計名設定
                sqlstr = "select 項,目,節,収支 from 会計科目マスタ"
                sqlstr = sqlstr & " where 会計名コード=?"
                sqlstr = sqlstr & " and 年度=" & mdl_nendo + mdl_西暦開始年
                Dim w会計科目マスタ As New DataTable
                Using con As New System.Data.OleDb.OleDbConnection
                    con.ConnectionString = mdl_conn
                    Using scmd As New System.Data.OleDb.OleDbCommand(sqlstr, con)
                        scmd.Parameters.AddWithValue("?", txtコード.Text.Trim)
                        Using da As New System.Data.OleDb.OleDbDataAdapter(scmd)
                            da.Fill(w会計科目マスタ)
                        End Using
                    End Using
                    If w会計科目マスタ.Rows.Count > 0 Then
                        lbl項.Text = w会計科目マスタ.Rows(0).Item("項")
                        lbl目.Text = w会計科目マスタ.Rows(0).Item("目")
                        lbl節.Text = w会計科目マスタ.Rows(0).Item("節")
                        txt収支.Text = w会計科目マスタ.Rows(0).Item("収支")
                        ' Only the amount box matching 収支 stays enabled; the other is zeroed, so
                        ' the input check in Button12 looks at the right side.
                        If txt収支.Text = "収入" Then
                            txt収入額.Enabled = True
                            txt支出額.Enabled = False
                            txt支出額.Text = "0"
                        Else
                            txt収入額.Enabled = False
                            txt収入額.Text = "0"
                            txt支出額.Enabled = True
                        End If
                    Else
                        MessageBox.Show("コードが会計科目マスタに設定されていません", tb.Name.Substring(3) & " 入力")
                        e.Cancel = True
                    End If
                End Using
            End If
            If tb.Name = "txt収入額" Or tb.Name = "txt支出額" Then
                If IsNumeric(tb.Text) Then
                    ' Amounts leave the box formatted with thousands separators; anything
                    ' non-numeric becomes 0 instead of being refused.
                    tb.Text = CDbl(tb.Text).ToString("#,##0")
                Else
                    tb.Text = "0"
                End If
            End If
            'txtAll入力チェック
            If IsNumeric(txt年度.Text) AndAlso IsNumeric(txt年.Text) AndAlso IsNumeric(txt月.Text) AndAlso IsNumeric(txt日.Text) AndAlso IsNumeric(txtコード.Text) Then
                Button12.Enabled = True
            Else
                Button12.Enabled = False
            End If
        Catch ex As Exception
            ' On an exception e.Cancel is left unset, so focus still moves on after the message.
            MessageBox.Show(ex.Message, "txt_Validatingでエラー")
        End Try
    End Sub

End Class
