''' <summary>
''' Provides the entry and edit screen for one budget row in 会計管理: its date, 会計名コード, 摘要 and 予算額,
''' plus 項/目/節/収支 copied from 会計科目マスタ. The caller sets prSeq (and prKaikeiKbn) before the form
''' loads. Load then reads 元号マスタ into wTable和暦 and, when the sequence is above zero, reads the
''' stored row into wTable and the text boxes. txt_Validating checks each box as focus leaves it,
''' fills the 科目 labels and enables F12 only when every date part and the code are numeric. Button12
''' converts the era year to a Western year, checks the date range, then inserts or updates the row,
''' writes a history entry, and clears or closes the form. Function keys F1–F12 call the matching
''' button handlers.
''' </summary>
Public Class frmYosanZogenInput
    '------------------------------------------------------------------------------------------------------------------------
    'プロパティー(MDI管理者のメニューから渡される値)
    '------------------------------------------------------------------------------------------------------------------------
    Public Property prSeq As Decimal
        Get
            ' prSeq only wraps wSeq, so the code reads the same value through either name; a value
            ' above zero means an existing SEQ is being edited, and zero means a new row.
            Return wSeq
        End Get
        Set(ByVal value As Decimal)
            wSeq = value
        End Set
    End Property
    ''' <summary>
    ''' The stored value is handed to the code picker in Button5_Click when txtコード has focus;
    ''' nothing else in the form reads it.
    ''' </summary>
    Public Property prKaikeiKbn As String
        Get
            Return wKaikeiKbn
        End Get
        Set(ByVal value As String)
            wKaikeiKbn = value
        End Set
    End Property
    '------------------------------------------------------------------------------------------------------------------------
    'キー操作
    '------------------------------------------------------------------------------------------------------------------------
    Private Sub frmShusiInput3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Each key calls its handler only while that button is enabled, so keyboard use follows
        ' the same enable rules as mouse clicks; the handlers are given Nothing as event args and
        ' do not read it.
        If e.KeyCode = Windows.Forms.Keys.F1 AndAlso Button1.Enabled Then '終了
            Call Button1_Click(Me, Nothing)
        End If
        If e.KeyCode = Windows.Forms.Keys.F2 AndAlso Button2.Enabled Then '画面クリア
            Call Button2_Click(Me, Nothing)
        End If
        If e.KeyCode = Windows.Forms.Keys.F3 AndAlso Button3.Enabled Then '削除
            Call Button3_Click(Me, Nothing)
        End If
        If e.KeyCode = Windows.Forms.Keys.F5 AndAlso Button5.Enabled Then 'コード選択
            Call Button5_Click(Me, Nothing)
        End If
        If e.KeyCode = Windows.Forms.Keys.F9 AndAlso Button9.Enabled Then '検索
            Call Button9_Click(Me, Nothing)
        End If
        If e.KeyCode = Windows.Forms.Keys.F12 AndAlso Button12.Enabled Then '登録
            Call Button12_Click(Me, Nothing)
        End If
    End Sub
    'ワーク領域
    Dim sqlstr As String
    ''' <summary>
    ''' Backing field for prSeq; Load, Button12 and Button3 branch on whether it is above zero.
    ''' </summary>
    Dim wSeq As Decimal
    Dim wKaikeiKbn As String
    ''' <summary>
    ''' Holds the stored row read for editing; Button12's change log compares against Rows(0), so on
    ''' an update it must already have been filled by sub修正データ表示.
    ''' </summary>
    Dim wTable As New DataTable
    ''' <summary>
    ''' One row per era, giving 元号 and its 開始西暦年; Button12 uses it to turn the era year in txt年 into
    ''' a Western year.
    ''' </summary>
    Dim wTable和暦 As New DataTable
    '------------------------------------------------------------------------------------------------------------------------
    '起動時
    '------------------------------------------------------------------------------------------------------------------------
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The picture is loaded from a file beside the executable, so it depends on the
            ' start-up folder and not on the current directory.
            Me.picGazo.ImageLocation = Application.StartupPath & "\nt02.png"
            '連結インスタンス作成
            mdl_connection = New OleDb.OleDbConnection
            mdl_connection.ConnectionString = mdl_conn

            '初期化
            Call sub画面ｸﾘｱ()
            '★和暦マスタから読込(DB)
            Using cn As New System.Data.OleDb.OleDbConnection
                cn.ConnectionString = mdl_conn
                '
                sqlstr = "select * from 元号マスタ" '★年度、開始西暦年    
                Dim db As New clsDB(sqlstr)
                db.pConn = cn
                db.read()
                ' Copy gives the form its own table that is independent of the reader object
                ' created inside this Using block.
                wTable和暦 = db.pTable.Copy
            End Using

            txt年度.Text = mdl_nendo
            txt年度.ReadOnly = True
            ' The default era year is the current Western year minus the module offset; for
            ' example, with an offset of 2018 in 2024, the box shows 6.
            txt年.Text = Today.Year - mdl_西暦開始年
            ' Month and day start blank, so the F12 test below stays false for a new row until
            ' both have been typed.
            txt月.Text = ""
            txt日.Text = ""
            lbl和暦.Text = mdl_gengo
            '
            If wSeq > 0 Then   '修正時'start-------------------------------
                ' Edit mode only; the stored values overwrite the defaults set just above,
                ' including the era label.
                Call sub修正データ表示() '画面表示
            End If
            ''登録可能時'------------------------------------------------------
            If IsNumeric(txt年度.Text) AndAlso IsNumeric(txt年.Text) AndAlso IsNumeric(txt月.Text) AndAlso IsNumeric(txt日.Text) AndAlso IsNumeric(txtコード.Text) Then '---->その他項目の入力を見極める
                Button12.Enabled = True
            Else
                Button12.Enabled = False
            End If

            ' Deletion is offered only for an existing row, and Button3_Click checks the same
            ' condition again.
            If prSeq > 0 Then

                Button3.Enabled = True
            Else
                Button3.Enabled = False
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Form1_Loadでエラー")
        End Try
    End Sub
    '------------------------------------------------------------------------------------------------------------------------
    '画面クリア
    '------------------------------------------------------------------------------------------------------------------------
    Private Sub sub画面ｸﾘｱ()
        ' Only the form's direct child controls are visited, and the exact-type test skips
        ' controls of other types, so those keep their text.
        For Each ctl As Control In Me.Controls
            ' txt年度 and txt年 are skipped so that the fiscal year and the current era year survive
            ' a clear.
            If (ctl.Name <> "txt年度" AndAlso ctl.Name <> "txt年") AndAlso ctl.GetType Is GetType(TextBoxEx) Then
                ctl.Text = ""
            End If
        Next

        lbl項.Text = ""
        lbl目.Text = ""
        lbl節.Text = ""

        ' The amount resets to "0" rather than blank, which is the value Button12 rejects with its
        ' "enter amount" prompt.
        txt予算額.Text = "0"
    End Sub
    ''' <summary>
    ''' Empty and not called from this form.
    ''' </summary>
    Private Sub sub会計名表示()
    End Sub
    '------------------------------------------------------------------------------------------------------------------------
    '修正データ表示
    '------------------------------------------------------------------------------------------------------------------------
    Private Sub sub修正データ表示()
        '★支出取得　sqlstr(修正データ① 伝票データ)
        sqlstr = "select * from 会計管理 where SEQ=" & wSeq
        ' The query selects the one stored row by SEQ, using the sequence number passed in through
        ' prSeq.
        Dim db As New clsDB(sqlstr)
        ' This read uses the shared mdl_connection created in Load, not a connection of its own.
        db.pConn = mdl_connection
        db.read()
        ' The table is kept after display so Button12 can log old → new values for each changed
        ' field.
        wTable = db.pTable
        If wTable.Rows.Count > 0 Then
            lbl和暦.Text = wTable.Rows(0).Item("元号")
            txt年度.Text = wTable.Rows(0).Item("年度")
            txt年.Text = wTable.Rows(0).Item("年")
            txt月.Text = wTable.Rows(0).Item("月")
            txt日.Text = wTable.Rows(0).Item("日")
            txtコード.Text = wTable.Rows(0).Item("会計名コード")
            ' The validation handler is called directly so that the code is looked up in 会計科目マスタ
            ' again and lbl項/lbl目/lbl節/txt収支 are refilled. Passing a new CancelEventArgs means
            ' that setting Cancel here has no effect on focus.
            txt_Validating(txtコード, New System.ComponentModel.CancelEventArgs)

            txt摘要.Text = wTable.Rows(0).Item("摘要")
            ' The amount is shown first as the raw stored value.
            txt予算額.Text = wTable.Rows(0).Item("予算額")
            ' Runs only the amount-formatting branch, which turns for example 1234567 into
            ' "1,234,567". That branch never touches e, so Nothing is acceptable here.
            txt_Validating(txt予算額, Nothing)
        End If
    End Sub
    '------------------------------------------------------------------------------------------------------------------------
    '終了
    '------------------------------------------------------------------------------------------------------------------------
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Mono validates every box on Close, not only the active one: closing from F1 or after an edit's save
        ' goes through the button, whose focus txt_Validating lets pass.
        Button1.Select()
        ' Closing raises validation, which txt_Validating skips because Button1 now has focus.
        Me.Close()
    End Sub
    '-------------------------------------------------------------
    '支出調書フラグの立ったデータが存在するか
    'true'支出調書のデータが存在する
    'false'存在しない
    '-------------------------------------------------------------
    Private Function fnc調書ﾌﾗｸﾞﾁｪｯｸ() As Boolean
        '支出調書
        Using cn As New System.Data.OleDb.OleDbConnection
            ' The query is not limited by year or SEQ, so any row anywhere in 会計管理 with 支出調書=1
            ' makes the result True.
            cn.ConnectionString = mdl_conn
            sqlstr = "select * from 会計管理 where 支出調書=1"  '差し替え分

            Dim db As New clsDB(sqlstr)
            db.pConn = cn
            db.read()

            If db.pTable.Rows.Count > 0 Then
                ' Returning early still disposes the connection, because Exit Function leaves the
                ' Using block normally.
                fnc調書ﾌﾗｸﾞﾁｪｯｸ = True
                Exit Function
            End If
        End Using
        ' Reached only when the query returned no rows.
        fnc調書ﾌﾗｸﾞﾁｪｯｸ = False

    End Function
    '------------------------------------------------------------------------------------------------------------------------
    '初期化
    '------------------------------------------------------------------------------------------------------------------------
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The clear keeps the existing 年度 and 年 text, and the next two lines then reset them to
        ' the defaults used at load.
        Call sub画面ｸﾘｱ()
        txt年度.Text = mdl_nendo
        txt年.Text = Today.Year - mdl_西暦開始年
        ' Focus returns to the era year so entry restarts at the top of the date.
        txt年.Select()
    End Sub
    '------------------------------------------------------------------------------------------------------------------------
    '削除
    '------------------------------------------------------------------------------------------------------------------------
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        ' A new, unsaved row has nothing to delete.
        If prSeq <= 0 Then
            Exit Sub
        End If

        Dim ret As DialogResult
        '★修正時の削除ボタン表示を制御
        ret = MessageBox.Show("本当に削除しますか？", "確認", MessageBoxButtons.YesNo)
        If ret = DialogResult.Yes Then
            Try
                Using cn As New System.Data.OleDb.OleDbConnection
                    Using cm As New OleDb.OleDbCommand

                        cn.ConnectionString = mdl_conn

                        ' The delete runs on its own connection and command and removes every row
                        ' whose SEQ equals prSeq.
                        cn.Open()
                        cm.Connection = cn
                        sqlstr = "delete from 会計管理 where SEQ=" & prSeq
                        cm.CommandText = sqlstr
                        cm.ExecuteNonQuery()

                    End Using
                End Using
                ' The form closes only after a successful delete; if the delete fails, the catch
                ' shows the message and the form stays open.
                Me.Close()  '終了処理へ

            Catch ex As Exception
                MessageBox.Show(ex.Message, "削除エラー")
            End Try
        End If
    End Sub
    '------------------------------------------------------------------------------------------------------------------------
    '検索
    '------------------------------------------------------------------------------------------------------------------------
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

    End Sub
    '------------------------------------------------------------------------------------------------------------------------
    'コード選択
    '------------------------------------------------------------------------------------------------------------------------
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' lbl位置 holds the name of the last text box entered (set in txt_Enter), so F5 picks which
        ' list to open from that name.
        Dim ctlName As String
        ctlName = lbl位置.Text
        Select Case ctlName
            Case "txt摘要"
                Dim frm摘要 As New frmSelect
                ' frmSelect is shown modally, and its result is copied back only when prSentaku is
                ' True.
                frm摘要.prType = 5
                frm摘要.ShowDialog()
                If frm摘要.prSentaku Then
                    txt摘要.Text = frm摘要.prName
                End If
                txt摘要.Select()
                txt摘要.SelectAll()
                Exit Sub
            Case "txtコード"
                Dim frm科目 As New frmSelect
                frm科目.prType = 3
                ' For the code list, the picker also receives the value passed in through
                ' prKaikeiKbn.
                frm科目.prKaikeiKbn = wKaikeiKbn
                frm科目.ShowDialog()
                If frm科目.prSentaku Then
                    txtコード.Text = frm科目.prCodeS
                End If
                txtコード.Select()
                txtコード.SelectAll()
                If frm科目.prSentaku Then
                    ' After a pick, TAB moves focus off txtコード, which fires txt_Validating so the
                    ' 科目 labels are filled straight away.
                    SendKeys.Send("{TAB}") '選択されたら次の項目へ
                End If
                Exit Sub
            Case Else

        End Select
    End Sub
    '------------------------------------------------------------------------------------------------------------------------
    '  'F6ボタン
    '------------------------------------------------------------------------------------------------------------------------
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
    End Sub

    '------------------------------------------------------------------------------------------------------------------------
    'F7ボタン
    '------------------------------------------------------------------------------------------------------------------------
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
    End Sub
    '------------------------------------------------------------------------------------------------------------------------
    'F8ボタン
    '------------------------------------------------------------------------------------------------------------------------
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
    End Sub
    '------------------------------------------------------------------------------------------------------------------------
    '一覧
    '------------------------------------------------------------------------------------------------------------------------
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        ' Shows a message only and then puts focus back on the era year.
        MessageBox.Show("伝票検索画面")
        txt年.Select()
    End Sub
    ''------------------------------------------------------------------------------------------------------------------------
    ''検索
    ''------------------------------------------------------------------------------------------------------------------------
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
    End Sub
    ''------------------------------------------------------------------------------------------------------------------------
    ''年度一覧
    ''------------------------------------------------------------------------------------------------------------------------
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
    End Sub
    ''------------------------------------------------------------------------------------------------------------------------
    '   '登録F12
    ''------------------------------------------------------------------------------------------------------------------------
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        Dim pk As Decimal   '主キー	
        Dim day年月日 As String
        Dim wSeireki As Integer
        Try
            '★年度'
            For i As Integer = 0 To wTable和暦.Rows.Count - 1
                If wTable和暦.Rows(i).Item("元号") = lbl和暦.Text Then
                    wSeireki = wTable和暦.Rows(i).Item("開始西暦年")
                End If
            Next

            ' The date is built as Western year/month/day. For example, era year 6 with start year
            ' 2018, month 4 and day 1 gives 2024/4/1. If the text is not a valid date, CDate
            ' throws and the catch reports it.
            If fnc年度内日付chk(CDate(CStr(CDbl(txt年.Text.Trim) + wSeireki) _
                               & "/" & txt月.Text.Trim & "/" & txt日.Text.Trim)) = False Then
                MessageBox.Show("日付入力が範囲外です。" & vbCrLf & _
                                mdl_dateStart.ToString("yyyy/MM/dd") & "～" & mdl_dateEnd.ToString("yyyy/MM/dd") & "が有効です。", "日付範囲エラー")
                txt年.Select()
                Exit Sub
            End If

            ' An amount of 0 or an empty 摘要 stops the save before anything is written.
            If txt予算額.Text = 0 Or txt摘要.Text = "" Then
                MessageBox.Show("予算額、摘要は入力してください。", "確認")
                Exit Sub
            End If
            txt年.Select()

            Using cn As New System.Data.OleDb.OleDbConnection
                Using cm As New OleDb.OleDbCommand
                    cn.ConnectionString = mdl_conn

                    cn.Open()
                    cm.Connection = cn

                    'コマンド(pkを取得したいだけ)
                    sqlstr = "select max(SEQ) as maxNo from 会計管理"
                    ' The next SEQ is taken as the highest existing value plus one, read on the
                    ' same open connection.
                    Dim db As New clsDB(sqlstr)
                    db.pConn = cn
                    db.read()
                    '無ければ１、有れば＋１
                    If IsDBNull(db.pTable.Rows(0).Item("maxNo")) Then
                        ' When the table is empty, MAX returns DBNull and numbering starts at 1.
                        pk = 1
                    Else
                        ' For example, a current maximum of 41 gives the new row SEQ 42.
                        pk = CLng(db.pTable.Rows(0).Item("maxNo")) + 1
                    End If
                    ' The year is padded to four digits and the month and day to two, for example
                    ' 6+2018, 4, 1 → "2024/04/01". The date literals below and the history log
                    ' both use this string.
                    day年月日 = (CInt(txt年.Text.Trim) + wSeireki).ToString("0000") & "/" & CInt(txt月.Text.Trim).ToString("00") & "/" & CInt(txt日.Text.Trim).ToString("00")

                    '登録/更新---------------------------------------------------------------------------
                    '型変換して持ってくること
                    If prSeq > 0 Then     '更新
                        ' The date is wrapped in # as a date literal. The ? marks are filled by
                        ' position, in the order the AddWithValue calls below are made; the
                        ' parameter names are not used for matching.
                        sqlstr = "update 会計管理 set 年度=" & CInt(txt年度.Text)
                        sqlstr &= ",年月日=#" & day年月日 & "#"
                        sqlstr &= ",会計名コード=?"
                        ' Every update writes an empty 支払先.
                        sqlstr &= ",摘要=?,支払先=''"
                        sqlstr &= ",予算額=" & CDec(txt予算額.Text.Trim)
                        sqlstr &= ",収支=?,項=?"
                        sqlstr &= ",目=?,節=?"
                        ' Year, month and day are stored as quoted text of the integer, so leading
                        ' zeros are dropped: "04" is stored as '4'.
                        sqlstr &= ",年='" & CInt(txt年.Text.Trim) & "',月='" & CInt(txt月.Text.Trim) & "',日='" & CInt(txt日.Text.Trim) & "'"
                        ' Every update resets 支出調書 to 0.
                        sqlstr &= ",支出調書=0"
                        sqlstr &= " where SEQ=" & prSeq
                        cm.Parameters.AddWithValue("@会計名コード", txtコード.Text.Trim)
                        cm.Parameters.AddWithValue("@摘要", txt摘要.Text.Trim)
                        ' 収支 is saved as the master's 収支 text with 予算 appended.
                        cm.Parameters.AddWithValue("@収支", txt収支.Text.Trim & "予算")
                        cm.Parameters.AddWithValue("@項", lbl項.Text.Trim)
                        cm.Parameters.AddWithValue("@目", lbl目.Text.Trim)
                        cm.Parameters.AddWithValue("@節", lbl節.Text.Trim)
                    Else                  '--------'新規
                        ' With no column list, the values must follow the table's column order
                        ' exactly. The seven ? marks receive, in order, 会計名コード, 摘要, 収支, 項, 目, 節
                        ' and 元号, matching the seven AddWithValue calls.
                        sqlstr = "insert into 会計管理 values (" & CInt(txt年度.Text)
                        sqlstr &= ",#" & day年月日
                        sqlstr &= "#,?,0,?,'"
                        sqlstr &= "'," & CDec(txt予算額.Text.Trim) & ",0,0"
                        sqlstr &= ",0,0,0,0,'',0,0"    ''当初 from 増減, 年度比前年増減,年度比前年比
                        ' The SEQ computed above goes into this position of the value list.
                        sqlstr &= "," & pk & ",0,?"
                        sqlstr &= ",?,?,?"
                        sqlstr &= ",'" & CInt(txt年.Text.Trim) & "','" & CInt(txt月.Text.Trim) & "','" & CInt(txt日.Text.Trim) & "'"
                        sqlstr &= ",?"
                        sqlstr &= ",0"
                        ' The last numeric value is 年度 plus the module offset, the same
                        ' Western-year form txt_Validating uses when it filters 会計科目マスタ.
                        sqlstr &= "," & CInt(txt年度.Text.Trim) + mdl_西暦開始年 & ",''"
                        sqlstr &= ")"
                        cm.Parameters.AddWithValue("@会計名コード", txtコード.Text.Trim)
                        cm.Parameters.AddWithValue("@摘要", txt摘要.Text.Trim)
                        cm.Parameters.AddWithValue("@収支", txt収支.Text.Trim & "予算")
                        cm.Parameters.AddWithValue("@項", lbl項.Text.Trim)
                        cm.Parameters.AddWithValue("@目", lbl目.Text.Trim)
                        cm.Parameters.AddWithValue("@節", lbl節.Text.Trim)
                        ' 元号 is taken from the module value mdl_gengo, not from lbl和暦.
                        cm.Parameters.AddWithValue("@元号", mdl_gengo)
                    End If
                    cm.CommandText = sqlstr
                    cm.ExecuteNonQuery()
                    ' Closing here is explicit; the Using block would also dispose the connection.
                    cn.Close()
                End Using
            End Using

            Dim log As String = ""
            ' A new row gets a log listing the values it was saved with; an edit logs only the
            ' fields that differ from wTable.
            If prSeq = 0 Then
                '新規登録の場合-------------------------------------------------------start
                log = pk.ToString & "を登録"
                ' day年月日 is always set by this point, so the date is always added to the log.
                If day年月日 <> "" Then
                    log &= "(年月日 " & CDate(day年月日).ToString("yyyy/MM/dd") & ")"
                End If
                If txtコード.Text <> "" Then
                    log &= "(会計名コード " & txtコード.Text & ")"
                End If
                If txt摘要.Text <> "" Then
                    log &= "(摘要 " & txt摘要.Text & ")"
                End If
                If txt予算額.Text <> "" Then
                    log &= "(予算額 " & txt予算額.Text & ")"
                End If

            Else
                '修正の場合----------------------------------------------------------start
                log = prSeq.ToString & "を更新"
                ' An edit compares against the row kept by sub修正データ表示, so wTable must hold that
                ' row here.
                If day年月日 <> CDate(wTable.Rows(0).Item("年月日")) Then
                    log &= "(年月日 " & CDate(wTable.Rows(0).Item("年月日")).ToString("yyyy/MM/dd") & " → " & CDate(day年月日).ToString("yyyy/MM/dd") & ")"
                End If
                If txtコード.Text <> wTable.Rows(0).Item("会計名コード") Then
                    log &= "(会計名コード " & wTable.Rows(0).Item("会計名コード") & " → " & txtコード.Text & ")"
                End If
                If txt摘要.Text <> wTable.Rows(0).Item("摘要") Then
                    log &= "(摘要 " & wTable.Rows(0).Item("摘要") & " → " & txt摘要.Text & ")"
                End If
                If txt予算額.Text <> wTable.Rows(0).Item("予算額") Then
                    log &= "(予算額 " & wTable.Rows(0).Item("予算額") & " → " & txt予算額.Text & ")"
                End If

            End If
            ' The history entry records the built text together with the form's title.
            Call sub履歴登録(log, Me.Text)

            ' After a new row is saved the form is cleared and stays open for the next entry.
            Call sub画面ｸﾘｱ() '初期化
            txt年.Select()

            ' In edit mode, a successful save goes through Button1 so that closing follows the
            ' same focus path as F1.
            If wSeq > 0 Then   '修正時(ＭＤＩの画面から呼ばれた時)
                Call Button1_Click(Me, Nothing) '終了処理へ
                Exit Sub
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "F12登録でエラー")
        End Try
    End Sub
    '----------------------------------------------------------------------------------
    '立った時
    '----------------------------------------------------------------------------------
    Private Sub txt_Enter(ByVal sender As Object, ByVal e As System.EventArgs) _
                             Handles txtコード.Enter, txt収支.Enter, txt摘要.Enter, txt年度.Enter, txt年.Enter, txt月.Enter, txt日.Enter, txt予算額.Enter, txt予算額.Enter


        Dim txt As TextBoxEx
        ' Every control wired to this handler is a TextBoxEx, so the cast holds for all of them.
        txt = CType(sender, TextBoxEx)

        ' Recording the entered box's name lets F5 decide which picker to open, and enables F5
        ' only for the code and 摘要 boxes.
        lbl位置.Text = txt.Name  '位置複写
        If lbl位置.Text = "txtコード" Or lbl位置.Text = "txt摘要" Then
            Button5.Enabled = True
        Else
            Button5.Enabled = False
        End If

        If txt.Name = "txt予算額" Then
            If IsNumeric(txt.Text) Then
                ' On entry the amount loses its thousands separators so it can be edited as a
                ' plain number; for example "1,234" becomes "1234".
                txt.Text = CDbl(txt.Text).ToString
            End If
        End If
        ' 全て選択
        txt.SelectAll()
    End Sub

    ''' <summary>
    ''' Empty handler; 年度 is read-only after load anyway.
    ''' </summary>
    Private Sub txt年度_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt年度.KeyPress

    End Sub
    '' -------------------------------------------------------------------------------------------------------------------------------------------------------
    '項目を抜けた時
    '' -------------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub txt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) _
                              Handles txt日.Validating, txt年度.Validating, txt予算額.Validating, txtコード.Validating, txt月.Validating, txt年.Validating
        Try

            ''------------------------------------特殊----------------------------------------------
            If Not Me.ActiveControl Is Nothing Then

                ' Validation is skipped when focus moved to F5 from the code box, so the picker
                ' can open without a lookup error. It is also skipped for the Close and Clear
                ' buttons, so an invalid box cannot block closing or clearing.
                If Me.ActiveControl.Name = "Button5" AndAlso lbl位置.Text = "txtコード" Then  'F5押下時を除外（抜け根重複）
                    Exit Sub
                ElseIf Me.ActiveControl.Name = "Button1" Then '終了ボタン時を除外（枠フォーカス重複）
                    Exit Sub
                ElseIf Me.ActiveControl.Name = "Button2" Then '初期化ボタン時を除外（）
                    Exit Sub
                End If
            End If
            '範囲２桁---------------------------------------------------
            Dim txt As TextBoxEx
            txt = CType(sender, TextBoxEx)

            If txt.Name = "txt年度" Or txt.Name = "txt年" Or txt.Name = "txt月" Or txt.Name = "txt日" _
                                    Or txt.Name = "txtコード" Or txt.Name = "txt金額" Then

                ' A non-numeric date part or code sets Cancel, which keeps focus in the box until
                ' it is corrected.
                If Not IsNumeric(txt.Text) Then
                    ' Substring(3) removes the three-character control prefix for the dialog
                    ' title, for example "txt月" → "月".
                    MessageBox.Show("入力が正しくありません(数値外)", txt.Name.Substring(3) & " 入力")
                    e.Cancel = True
                    Exit Sub
                End If
            End If

            If txt.Name = "txt年度" Or txt.Name = "txt年" Then
                ' Both the fiscal year and the era year must lie from 1 to 99.
                If Not (CDbl(txt.Text) >= 1 And CDbl(txt.Text) <= 99) Then
                    MessageBox.Show("入力が正しくありません(範囲外)", txt.Name.Substring(3) & " 入力")
                    e.Cancel = True
                    Exit Sub
                End If
            End If
            '範囲12桁，月末（1日の1ヶ月後加算−１）---------------------------------------------------
            If txt.Name = "txt月" Then
                If Not (CDbl(txt.Text) >= 1 And CDbl(txt.Text) <= 12) Then
                    MessageBox.Show("入力が正しくありません(範囲外)", txt.Name.Substring(3) & " 入力")
                    e.Cancel = True
                    Exit Sub
                End If
            End If
            If txt.Name = "txt日" Then
                Dim dateStart As Date
                '月末処理
                Dim EOM As Date
                ' The first of the month is built from the module offset plus the era year. For
                ' example, 6+2018 and month 2 give 2024/2/1; adding one month and subtracting one
                ' day gives 2024/2/29, so day 29 is accepted and day 30 is not.
                dateStart = CDate(mdl_西暦開始年 + CDbl(txt年.Text) & "/" & txt月.Text & "/01")
                ' 翌月の１日の1ヶ月後加算−１＝月末
                EOM = dateStart.AddMonths(1).AddDays(-1)
                If Not (CDbl(txt.Text) >= 1 And CDbl(txt.Text) <= EOM.Day) Then
                    MessageBox.Show("入力が正しくありません(範囲外)", txt.Name.Substring(3) & " 入力")
                    e.Cancel = True
                    Exit Sub
                End If

            End If
            '会計名コード-------------------------------------------------
            If txt.Name = "txtコード" Then

                ' The code must be a number from 1 to 999999 before it is looked up.
                If Not (CDbl(txt.Text) >= 1 And CDbl(txt.Text) <= 999999) Then
                    MessageBox.Show("入力が正しくありません(範囲外)", txt.Name.Substring(3) & " 入力")
                    e.Cancel = True
                    Exit Sub
                End If
                '
                ''会計科目マスタからの科目取得
                sqlstr = "select 項,目,節,収支 from 会計科目マスタ"
                ' The lookup matches both the code and the Western form of the module fiscal year,
                ' and only the first row returned is used.
                sqlstr &= " where 会計名コード='" & txtコード.Text.Trim
                sqlstr &= "' and 年度=" & mdl_nendo + mdl_西暦開始年
                Dim db会計名 As New clsDB(sqlstr)
                Using cn As New System.Data.OleDb.OleDbConnection
                    cn.ConnectionString = mdl_conn
                    db会計名.pConn = cn
                    db会計名.read()
                    If db会計名.pTable.Rows.Count > 0 Then
                        lbl項.Text = db会計名.pTable.Rows(0).Item("項")
                        lbl目.Text = db会計名.pTable.Rows(0).Item("目")
                        lbl節.Text = db会計名.pTable.Rows(0).Item("節")
                        txt収支.Text = db会計名.pTable.Rows(0).Item("収支")
                    Else 'マスターに無し
                        MessageBox.Show("コードが会計科目マスタに設定されていません", txt.Name.Substring(3) & " 入力")
                        ' An unknown code keeps focus in the box, and the labels keep whatever
                        ' values they held before.
                        e.Cancel = True
                    End If
                End Using
            End If

            If txt.Name = "txt予算額" Then
                If IsNumeric(txt.Text) Then
                    ' The amount is shown with thousands separators and no decimals, for example
                    ' 1234567 → "1,234,567"; any non-numeric text becomes "0".
                    txt.Text = CDbl(txt.Text).ToString("#,##0")
                Else
                    txt.Text = "0"
                End If
            End If

            ' F12 is re-evaluated after every box that passes validation, so it turns on only once
            ' all four date parts and the code are numeric.
            If IsNumeric(txt年度.Text) AndAlso IsNumeric(txt年.Text) AndAlso IsNumeric(txt月.Text) AndAlso IsNumeric(txt日.Text) AndAlso IsNumeric(txtコード.Text) Then '---->その他項目の入力を見極める
                Button12.Enabled = True
            Else
                Button12.Enabled = False
            End If
        Catch ex As Exception
            ' Errors raised while converting or querying are shown in a message, and Cancel is
            ' left unchanged.
            MessageBox.Show(ex.Message, "txt_Validatingでエラー")
        End Try
    End Sub
End Class
