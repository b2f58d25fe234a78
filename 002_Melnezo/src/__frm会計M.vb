''' <summary>
''' Maintains the rows of the 会計科目マスタ table through a grid and two text boxes, over one shared OleDb
''' connection that is opened at load and reused by every query, insert, update and delete. The text
''' of lbl処理 holds the mode: 新規 means adding and 修正 means editing. Most handlers branch on that
''' text, and its TextChanged handler resets the buttons and the code box. Selecting a grid row
''' loads that row into the boxes. After a save or delete the grid is reloaded and the row position,
''' kept as text in lbl顧客cur and lbl戻り位置, is restored.
''' </summary>
Public Class __frm会計M
    Private conString As String
    Private sqlStr As String
    Private sqlCmd As OleDb.OleDbCommand
    Private KokyakuCD As String
    Private wDB As clsDB
    ''' <summary>
    ''' Bound to the grid and filled by sub担当者表示. Its rows are cleared before each reload and it is
    ''' disposed when the form closes.
    ''' </summary>
    Private dtTA As DataTable
    ''' <summary>
    ''' Result of the code-existence query run while txtCD is validating.
    ''' </summary>
    Private dtﾁｪｯｸ As DataTable

    '****************
    'External参照
    '****************
    Public ReadOnly Property pKokyakuCD() As String
        Get
            ' Returns whatever is in the code box at the moment it is read, not the last saved
            ' code.
            Return txtCD.Text
        End Get
    End Property

    ''' <summary>
    ''' When true, the form opens straight into add mode with delete and mode switching disabled,
    ''' and closes itself after a successful save.
    ''' </summary>
    Private p起動ﾁｪｯｸ As Boolean 'true=msmchk起動
    Public Property p起動() As Boolean
        Get
            Return p起動ﾁｪｯｸ
        End Get
        Set(ByVal value As Boolean)
            p起動ﾁｪｯｸ = value
        End Set
    End Property

    '****************
    'event
    '****************
    Private Sub frmKokyakuM_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not dtTA Is Nothing Then dtTA.Dispose()
    End Sub

    Private Sub frmKokyakuM_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' yn is True, so each test "yn = (condition)" reduces to the condition. F12 also needs
        ' Me.Validate() to pass, so code validation runs before saving.
        Dim yn As Boolean = True
        '終了
        If yn = (e.KeyCode = Keys.F1) Then Me.Close()
        '削除
        If yn = (e.KeyCode = Keys.F3) Then Button3_Click(Me, Nothing)
        '新規
        If yn = (e.KeyCode = Keys.F8) Then Button8_Click(Me, Nothing)
        '登録
        If yn = (e.KeyCode = Keys.F12) AndAlso Me.Validate() Then Button12_Click(Me, Nothing)
    End Sub
    Private Sub frmKokyakuM_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
    End Sub

    '****************
    'frm load
    '****************
    Private Sub frmKokyakuM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A new connection is assigned to the shared mdl_connection on each load. Every clsDB read
        ' and OleDbCommand in this form reuses it.
        mdl_connection = New OleDb.OleDbConnection
        mdl_connection.ConnectionString = mdl_conn
        sub画面clr()
        ' These labels store grid row indexes as text and start at zero.
        lbl顧客cur.Text = 0
        lbl戻り位置.Text = 0

        Try
            mdl_connection.Open() '----接続オープンDB
            ' On a normal start the grid is loaded and the mode depends on whether any rows exist.
            ' Setting lbl処理.Text also fires lbl処理_TextChanged.
            If p起動ﾁｪｯｸ = False Then
                sub担当者表示()
                If DgvTA.Rows.Count > 0 Then
                    lbl処理.Text = "修正"
                    lbl処理.BackColor = Color.LightBlue
                    Button8.Text = "新規"
                Else
                    lbl処理.Text = "新規"
                    lbl処理.BackColor = Color.LightPink
                    Button8.Text = "修正"
                End If
            Else
                lbl処理.Text = "新規"
                lbl処理.BackColor = Color.LightPink
                Button8.Text = "修正"
                Button3.Enabled = False
                Button8.Enabled = False

            End If
            If lbl処理.Text = "修正" Then
                txt担当者名.Select()
            Else
                txtCD.Select()
            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message, "Form Load Err")
        End Try
    End Sub
    '****************
    'Sub Function
    '****************
    Private Sub subｺﾝﾄﾛｰﾙ_Enter(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles txtCD.Enter, txt担当者名.Enter

        ' Exact type comparison, so a subclass of TextBoxEx or ComboBoxEx would not match.
        If sender.GetType Is GetType(TextBoxEx) Then
            DirectCast(sender, TextBoxEx).SelectAll()
        ElseIf sender.GetType Is GetType(ComboBoxEx) Then
            DirectCast(sender, ComboBoxEx).SelectAll()
        End If

    End Sub

    Private Sub 次項目移動(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            ' Enter moves to the next control in tab order, wrapping past the last one.
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True) 'タブオーダーのものだけ
        End If
    End Sub
    Private Sub txt郵便番号_Validated(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub txt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) _
    Handles txtCD.Validating, txt担当者名.Validating
        ' Skips validation when focus is moving to Button1 (exit) or Button8 (mode switch), so the
        ' user can leave or switch mode even with a bad code.
        If Me.ActiveControl.Name = "Button1" OrElse Me.ActiveControl.Name = "Button8" Then
        Else
            Try
                If sender.GetType Is GetType(TextBoxEx) Then
                    With DirectCast(sender, TextBoxEx)
                        If .Name = "txtCD" Then
                            If IsNumeric(.Text) Then
                                ' Pads a numeric code to four digits. "7" becomes "00007", and
                                ' Substring(1,4) gives "0007". "12345" becomes "000012345", and
                                ' Substring(5,4) gives "2345", so only the last four digits are
                                ' kept.
                                .Text = ("0000" & .Text.Trim).Substring(.Text.Trim.Length, 4)
                            End If

                            ' Single quotes are doubled so the code can sit inside the SQL
                            ' literal.
                            sqlStr = "select 会計名コード from 会計科目マスタ " &
              "where 会計名コード='" & txtCD.Text.Replace("'", "''") & "'"
                            wDB = New clsDB(sqlStr)
                            wDB.pConn = mdl_connection '既存のコネクションを使用（マルチトランザクション使用するため）
                            wDB.read()
                            dtﾁｪｯｸ = wDB.pTable

                            ' A code that already exists cancels validation only in add mode. In
                            ' edit mode the existing code is expected to be found.
                            If dtﾁｪｯｸ.Rows.Count > 0 And lbl処理.Text = "新規" Then
                                MessageBox.Show("既に登録された担当者コードです", "担当者コードエラー")
                                e.Cancel = True
                            ' In VB, a string compared with Nothing using = is also true for an
                            ' empty string, so an empty code is refused in either mode.
                            ElseIf .Text = Nothing OrElse (.Text = "" And lbl処理.Text = "新規") Then
                                MessageBox.Show("コードは必ず入力して下さい", "得意先コード未入力")
                                e.Cancel = True
                            End If
                        End If
                        If .Name = "txtお客様1" Then
                            ' The limit is in Shift_JIS bytes, where full-width characters count
                            ' as two, not in characters.
                            If System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(.Text.Trim) > 40 Then
                                txt担当者名.Text = fnc文字数で作成(.Text.Trim, 40)

                            End If
                        End If
                    End With
                End If
            Catch ex As Exception '例外が発生した時の処理
                MessageBox.Show(ex.Message, "エラー")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Clicking the grid sends focus to the name box for editing.
    ''' </summary>
    Private Sub DgvTA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DgvTA.Click
        txt担当者名.Focus()
    End Sub
    Private Sub DgvTA_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DgvTA.DoubleClick
        txt担当者名.Focus()
    End Sub

    Private Sub DgvTA_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DgvTA.SelectionChanged
        ' Loads a row only in edit mode. In add mode the grid is disabled and the boxes must stay
        ' as typed.
        If lbl処理.Text <> "新規" And DgvTA.Rows.Count <> 0 Then
            ' Remembers the current row index so save and delete can return to it.
            lbl顧客cur.Text = DgvTA.CurrentRow.Index

            Try
                ' Appending "" turns a null cell value into a string before the quote escaping.
                sqlStr = "select * from 会計科目マスタ where 会計名コード='" & CStr(DgvTA.Rows(DgvTA.CurrentRow.Index).Cells(0).Value & "").Replace("'", "''") & "'"
                wDB = New clsDB(sqlStr)
                wDB.pConn = mdl_connection '既存のコネクションを使用（マルチトランザクション使用するため）
                wDB.read()

                If wDB.pTable.Rows.Count > 0 Then
                    ' Replaces DBNull with "" in the fetched row so the Text assignments below do
                    ' not fail.
                    For i As Integer = 0 To wDB.pTable.Columns.Count - 1
                        If IsDBNull(wDB.pTable.Rows(0).Item(i)) Then
                            wDB.pTable.Rows(0).Item(i) = ""
                        End If

                    Next

                    txtCD.Text = wDB.pTable.Rows(0).Item("会計名コード")
                    txt担当者名.Text = wDB.pTable.Rows(0).Item("項")

                    ' Setting the mode text fires lbl処理_TextChanged, which also sets the buttons
                    ' and the code box.
                    lbl処理.Text = "修正"
                    lbl処理.BackColor = Color.LightBlue
                    Button8.Text = "新規"
                    txtCD.ReadOnly = True
                    txtCD.BackColor = Color.Yellow
                    txt担当者名.Focus()
                Else
                    ' If the code is no longer in the table, the form falls back to add mode with
                    ' cleared boxes.
                    sub画面clr()
                    lbl処理.Text = "新規"
                    lbl処理.BackColor = Color.LightPink
                    Button8.Text = "修正"
                    txtCD.ReadOnly = False
                    txtCD.BackColor = Color.White
                    txtCD.Focus()
                End If



            Catch ex As Exception
                MessageBox.Show(ex.Message, "ｸﾞﾘｯﾄﾞ ｾﾚｸｼｮﾝ")
            End Try

        End If
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Select Case MessageBox.Show("終了しますか？", "確認",
                                 MessageBoxButtons.YesNo)
            Case DialogResult.Yes 'YES選択時の処理
                Close()
            Case DialogResult.No 'NO選択時の処理
        End Select
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' In add mode there is no saved row to delete, so only focus moves.
        If lbl処理.Text = "新規" Then
            txtCD.Focus()
        Else
            Select Case MessageBox.Show("会計名 : " & txtCD.Text & "を削除しますか？", "削除確認",
                                         MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation,
                                         MessageBoxDefaultButton.Button2)
                Case Windows.Forms.DialogResult.No
                Case Else
                    ' Saves the current position before the grid is reloaded.
                    lbl戻り位置.Text = lbl顧客cur.Text
                    conString = mdl_conn
                    Try
                        sqlStr = "delete from 会計科目マスタ"
                        sqlStr &= " where 会計名コード=?"
                        sqlCmd = New OleDb.OleDbCommand()
                        sqlCmd.Connection = mdl_connection '既存のコネクション使用
                        sqlCmd.CommandText = sqlStr
                        ' OleDb parameters are bound by position to the ? markers. The name is
                        ' only a label.
                        sqlCmd.Parameters.AddWithValue("@会計名コード", txtCD.Text)
                        sqlCmd.ExecuteNonQuery()
                        ' Rows are cleared before sub担当者表示 rebinds a fresh table.
                        dtTA.Rows.Clear()
                        sub担当者表示()
                        sub画面clr()
                        If DgvTA.Rows.Count > 0 Then
                            ' Compares the stored index text with the last index. Deleting index 4
                            ' of 5 rows leaves 4 rows, and 4 > 3 selects the new last row, index
                            ' 3. Otherwise the same index now holds the row that followed the
                            ' deleted one.
                            If lbl戻り位置.Text > DgvTA.Rows.Count - 1 Then
                                DgvTA.CurrentCell = DgvTA.Item(0, DgvTA.Rows.Count - 1)
                                DgvTA.Rows(DgvTA.CurrentRow.Index).Selected = True
                                ' Called directly so the boxes are refilled from the newly
                                ' selected row.
                                DgvTA_SelectionChanged(Me, Nothing)
                            Else
                                DgvTA.CurrentCell = DgvTA.Item(0, CInt(lbl戻り位置.Text))
                                DgvTA.Rows(CInt(lbl戻り位置.Text)).Selected = True
                                DgvTA_SelectionChanged(Me, Nothing)
                            End If
                        Else
                            ' With the grid empty the mode is still 修正, so Button8_Click switches
                            ' to add mode.
                            Button8_Click(Me, Nothing)
                        End If

                    Catch ex As Exception
                        MessageBox.Show(ex.Message, "削除処理エラー")
                    End Try
            End Select
        End If
    End Sub
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
    End Sub
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
    End Sub
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
    End Sub
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
    End Sub
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' With no rows there is nothing to edit, so add mode stays.
        If lbl処理.Text = "新規" And DgvTA.Rows.Count = 0 Then
            txtCD.Focus()
            Exit Sub
        End If
        Try

            If lbl処理.Text = "新規" Then
                Button8.Text = "新規"
                lbl処理.Text = "修正"
                lbl処理.BackColor = Color.LightBlue
                DgvTA.Enabled = True
                ' Loads the current grid row into the boxes now that edit mode is set.
                DgvTA_SelectionChanged(Me, Nothing)
                txtCD.BackColor = Color.Yellow
                txtCD.ReadOnly = True
                txt担当者名.Focus()
            Else
                Button8.Text = "修正"
                sub画面clr()
                lbl処理.Text = "新規"
                lbl処理.BackColor = Color.LightPink
                ' The grid is disabled in add mode so a selection cannot overwrite what is being
                ' entered.
                DgvTA.Enabled = False
                txtCD.ReadOnly = False
                txtCD.BackColor = Color.White
                txtCD.Focus()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "モード変換(登録修正)エラー")
        End Try
    End Sub
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
    End Sub
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
    End Sub
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
    End Sub
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        Dim wCD As String = ""
        conString = mdl_conn

        ' Defaults the return position to the current row in case the saved code is not found
        ' after reload.
        lbl戻り位置.Text = lbl顧客cur.Text
        '登録処理

        Try
            If lbl処理.Text = "新規" Then
                ' Three positional markers. The AddWithValue calls below must follow this column
                ' order.
                sqlStr = "insert into 会計科目マスタ (会計名コード,項,年度) values("
                sqlStr &= "?,"
                sqlStr &= "?,"
                sqlStr &= "?)"
            Else
                ' The update markers run 項 then the code, so the parameters are added in that
                ' order. Swapping them would write the code into 項.
                sqlStr = "update 会計科目マスタ set "

                sqlStr &= "項=?"

                sqlStr &= " where 会計名コード=?"

            End If
            sqlCmd = New OleDb.OleDbCommand()
            sqlCmd.Connection = mdl_connection '既存のコネクション使用
            sqlCmd.CommandText = sqlStr
            If lbl処理.Text = "新規" Then
                sqlCmd.Parameters.AddWithValue("@会計名コード", txtCD.Text)
                sqlCmd.Parameters.AddWithValue("@項", txt担当者名.Text)
                ' The year stored is the sum of the module values mdl_nendo and mdl_西暦開始年.
                sqlCmd.Parameters.AddWithValue("@年度", mdl_nendo + mdl_西暦開始年)
            Else
                sqlCmd.Parameters.AddWithValue("@項", txt担当者名.Text)
                sqlCmd.Parameters.AddWithValue("@会計名コード", txtCD.Text)
            End If
            sqlCmd.ExecuteNonQuery()

            MessageBox.Show("登録しました")
            wCD = txtCD.Text
            ' When opened in the check mode, the form closes after saving and the caller can read
            ' pKokyakuCD.
            If p起動ﾁｪｯｸ Then
                Me.Close()
            Else
                dtTA.Rows.Clear()
                sub担当者表示()
                sub画面clr()

                ' Finds the saved code's new index in the sorted grid. For example, if a new code
                ' "0005" lands at index 2, lbl戻り位置 becomes 2.
                For i As Integer = 0 To DgvTA.Rows.Count - 1
                    If DgvTA.Rows(i).Cells(0).Value = wCD Then
                        lbl戻り位置.Text = i
                    End If
                Next

                ' Moves to the found row and loads it. In add mode DgvTA_SelectionChanged does
                ' nothing, so the boxes stay clear for the next entry.
                DgvTA.CurrentCell = DgvTA.Item(0, CInt(lbl戻り位置.Text))
                lbl顧客cur.Text = lbl戻り位置.Text
                DgvTA_SelectionChanged(Me, Nothing)
                If lbl処理.Text = "新規" Then
                    txtCD.Focus()
                Else
                    txt担当者名.Focus()
                    txt担当者名.SelectAll()
                End If
            End If

        Catch ex As Exception

            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Clears only controls placed directly on the form, matched by exact type. Controls inside
    ''' containers are not reached through Me.Controls.
    ''' </summary>
    Private Sub sub画面clr()

        Dim objCtl As Object

        For Each objCtl In Me.Controls
            If objCtl.GetType Is GetType(TextBox) Then
                DirectCast(objCtl, TextBox).Text = ""
            End If
            If objCtl.GetType Is GetType(TextBoxEx) Then
                DirectCast(objCtl, TextBoxEx).Text = ""
            End If
            If objCtl.GetType Is GetType(System.Windows.Forms.ComboBox) Then
                DirectCast(objCtl, System.Windows.Forms.ComboBox).Text = ""
            End If
            If objCtl.GetType Is GetType(ComboBoxEx) Then
                DirectCast(objCtl, ComboBoxEx).Text = ""
            End If
            If objCtl.GetType Is GetType(MaskedTextBox) Then
                DirectCast(objCtl, MaskedTextBox).Text = ""
            End If

        Next
    End Sub

    ''' <summary>
    ''' Loads four columns ordered by code and binds them to the grid. The width settings rely on
    ''' exactly these four columns.
    ''' </summary>
    Private Sub sub担当者表示()
        sqlStr = "select 会計名コード,項,目,節 from 会計科目マスタ order by 会計名コード"
        wDB = New clsDB(sqlStr)
        wDB.pConn = mdl_connection '既存のコネクションを使用（マルチトランザクション使用するため）
        wDB.read()
        dtTA = wDB.pTable

        DgvTA.DataSource = dtTA
        DgvTA.Columns(0).Width = 70
        DgvTA.Columns(1).Width = 150
        DgvTA.Columns(2).Width = 150
        DgvTA.Columns(3).Width = 150
        DgvTA.Font = New System.Drawing.Font("ＭＳ ゴシック", 10)
        ' Sorting is turned off so grid row indexes stay in table order, which the position
        ' restore after save and delete relies on.
        For Each No As DataGridViewColumn In DgvTA.Columns
            'ソートしない
            No.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

    End Sub

    Private Sub cmb県名_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private WithEvents clsTextBox1Furi As IMEComp.Furigana
    Private Sub clsFurigana_Converted(ByVal sender As System.Object, ByVal e As IMEComp.ConvertedEventArgs) Handles clsTextBox1Furi.Converted
    End Sub

    ''' <summary>
    ''' Returns False at the first character whose Asc code falls outside 0 to 255, such as a
    ''' double-byte character. An empty string returns True.
    ''' </summary>
    Private Function IsNarrow(ByVal s As String) As Boolean
        Dim Ret As Boolean
        Dim ii As Integer
        Dim iChar As Integer

        Ret = True
        For ii = 1 To Len(s)
            iChar = Asc(Mid(s, ii, 1))
            If iChar < 0 Or iChar > 255 Then
                Ret = False
                Exit For
            End If
        Next ii
        Return Ret
    End Function
    ''' <summary>
    ''' Keeps the buttons and the code box in step with the mode whenever the mode text changes.
    ''' </summary>
    Private Sub lbl処理_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl処理.TextChanged
        If lbl処理.Text = "新規" Then
            ' Entering add mode clears every box and unlocks the code for typing. Delete is
            ' disabled because there is no row to remove.
            sub画面clr()
            txtCD.Text = ""
            txtCD.Select()
            Button3.Enabled = False
            Button8.Enabled = True
            Button8.Text = "修正"
            txtCD.ReadOnly = False
            txtCD.BackColor = Color.White
        Else
            Button3.Enabled = True
            Button8.Enabled = True
            Button8.Text = "新規"
            txtCD.ReadOnly = True
            txtCD.BackColor = Color.Yellow
        End If

    End Sub

    Private Sub Dgv顧客_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Dgv顧客_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Dgv顧客_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

End Class
