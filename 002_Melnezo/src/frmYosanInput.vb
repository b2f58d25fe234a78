Public Class frmYosanInput
    ''' <summary>
    ''' Shared SQL text buffer; every query method overwrites it completely before running it.
    ''' </summary>
    Dim sqlstr As String
    ''' <summary>
    ''' The caller sets this through prShusiKBN before the form loads; Load replaces any value other
    ''' than 収入 or 支出 with 収入.
    ''' </summary>
    Dim wShusiKbn As String     '収入支出区分
    Dim wKaikei名 As String
    ''' <summary>
    ''' Set through prKaikeiKbn; it is the 項１ filter that picks which master accounts fill the grid.
    ''' </summary>
    Dim wKaikeiCD As String
    ''' <summary>
    ''' These three totals come from the caller and are shown, formatted, in the 収入計 labels; the
    ''' expense screen compares its own total against the first one.
    ''' </summary>
    Dim wYIn予算 As Decimal
    Dim wYIn前予 As Decimal
    Dim wYIn比較 As Decimal
    ''' <summary>
    ''' Reused clsDB reader; the register loop and SubBikoMk replace it with a new instance for each
    ''' query.
    ''' </summary>
    Dim wdb As clsDB
    ''' <summary>
    ''' Detached copy of the previous year's imported rows; it backs DvBikoZ after the reading
    ''' connection has closed.
    ''' </summary>
    Dim wTableC As New DataTable
    ''' <summary>
    ''' Filtered view over wTableC, created by SubBikoMk during Load; Button8 sets its RowFilter
    ''' once per grid row, so the form must have finished loading before F8 is used.
    ''' </summary>
    Dim DvBikoZ As DataView
    ''' <summary>
    ''' The properties are untyped (Object) and only copy to and from the fields above, so values
    ''' must be assigned before Load reads them.
    ''' </summary>
    Public Property prShusiKBN()
        Get
            prShusiKBN = wShusiKbn
        End Get
        Set(ByVal value)
            wShusiKbn = value
        End Set
    End Property
    Public Property prKaikei名()
        Get
            prKaikei名 = wKaikei名
        End Get
        Set(ByVal value)
            wKaikei名 = value
        End Set
    End Property
    Public Property prKaikeiKbn()
        Get
            prKaikeiKbn = wKaikeiCD
        End Get
        Set(ByVal value)
            wKaikeiCD = value
        End Set
    End Property
    Public Property prYIN予算()
        Get
            prYIN予算 = wYIn予算
        End Get
        Set(ByVal value)
            wYIn予算 = value
        End Set
    End Property
    Public Property prYIN前予()
        Get
            prYIN前予 = wYIn前予
        End Get
        Set(ByVal value)
            wYIn前予 = value
        End Set
    End Property
    Public Property prYIN比較()
        Get
            prYIN比較 = wYIn比較
        End Get
        Set(ByVal value)
            wYIn比較 = value
        End Set
    End Property
    ''' <summary>
    ''' Maps the function keys to the buttons: F1 closes, F4 deletes duplicates, F8 copies notes,
    ''' F12 registers; passing Nothing as EventArgs works because those handlers never read e.
    ''' </summary>
    Private Sub frmYosanInput_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F1
                Call Button1_Click(Me, Nothing)
            Case Keys.F4
                Call Button4_Click(Me, Nothing)
            Case Keys.F8
                Call Button8_Click(Me, Nothing)
            Case Keys.F12
                Call Button12_Click(Me, Nothing)
        End Select
    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim wMax As Int32
        Dim i As Int32
        Try
            ' Replaces the module connection with a new unopened object set to mdl_conn; sub会計名表示
            ' hands this object to its clsDB readers through pConn.
            mdl_connection = New System.Data.OleDb.OleDbConnection()
            mdl_connection.ConnectionString = mdl_conn
            ' VB string comparison treats Nothing as an empty string, so an unset value also takes
            ' the 収入 default.
            If wShusiKbn <> "収入" And wShusiKbn <> "支出" Then
                wShusiKbn = "収入"
            End If
            lbl画面タイトル.Text = "予算書" & wShusiKbn & "科目入力画面"
            lbl会計年度.Text = "現在の会計年度：" & mdl_gengo & mdl_nendo & "年度"
            ' "#,##0" groups thousands and drops decimals, e.g. 1234567 becomes "1,234,567".
            lbl収入計予算.Text = wYIn予算.ToString("#,##0")
            lbl収入計前予.Text = wYIn前予.ToString("#,##0")
            lbl収入計比較.Text = wYIn比較.ToString("#,##0")
            ' The income screen hides the income-total block; the expense screen shows it so
            ' lbl予算額計_TextChanged can display the gap between the expense and income totals.
            If wShusiKbn = "収入" Then
                lbl収入計タイトル.Visible = False
                lbl収入計予算.Visible = False
                lbl収入計前予.Visible = False
                lbl収入計比較.Visible = False
                lbl収入計msg.Visible = False
            Else
                lbl収入計タイトル.Visible = True
                lbl収入計予算.Visible = True
                lbl収入計前予.Visible = True
                lbl収入計比較.Visible = True
                lbl収入計msg.Visible = True
            End If
            ' Order matters: the grid is bound and filled first, then the previous-year note view
            ' is built for F8.
            Call sub会計名表示(wShusiKbn)
            Call SubBikoMk()
        Catch ex As Exception
            ' On any load error the message is shown and the form stays open, possibly with an
            ' empty grid and with DvBikoZ still Nothing.
            MessageBox.Show(ex.Message, "Form1_Loadでエラー")
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Builds one grid row per master account, then overlays two 会計管理 aggregates by code: the
    ''' previous year's budget totals first, then this year's imported budget. The second pass
    ''' overwrites 前年度予算額 wherever both passes have a row.
    ''' </summary>
    Private Sub sub会計名表示(pShusi As String)
        Dim i, wMax As Int32
        ' The zero and empty literal columns give the result six columns in the grid's order
        ' (code, 節, budget, previous, difference, note); the grid columns are mapped to them by
        ' position.
        sqlstr = "select 会計名コード,節, 0 as 予算, 0 as 前年, 0 as 比較,'' as 備考 from 会計科目マスタ"
        sqlstr &= " where 収支='" & pShusi & "' and 項１='" & wKaikeiCD
        ' The year filter is start year plus nendo; for example, 2018 and 5 give 年度=2023, and the
        ' later queries use 2022 for the previous year and 2023 for the current year.
        sqlstr &= "' and 年度=" & mdl_nendo + mdl_西暦開始年
        sqlstr &= " order by 会計名コード"
        Dim dbSyain As New clsDB(sqlstr)
        Dim dtSyain As New DataTable
        Using conDB As New System.Data.OleDb.OleDbConnection
            conDB.ConnectionString = mdl_conn
            conDB.Open()

            dbSyain.pConn = mdl_connection
            dbSyain.read()
            dtSyain = dbSyain.pTable
            ' Grid column i binds to result column i, so the grid must not have more columns than
            ' the six selected.
            For i = 0 To DgvEx1.Columns.Count - 1
                DgvEx1.Columns(i).DataPropertyName = dtSyain.Columns.Item(i).ColumnName
                DgvEx1.Columns(i).DefaultCellStyle.Font = New Font("ＭＳ ゴシック", 11)
            Next i
            DgvEx1.RowHeadersWidth = 30
            ' After binding, values written into grid cells go into rows of this DataTable.
            DgvEx1.DataSource = dtSyain
            ' The 収支 value is the screen type plus "予算", e.g. "収入予算"; this pass sums the previous
            ' year's 予算額 per code.
            sqlstr = "select 会計名コード,sum(予算額) as sum予算額 from 会計管理 where 収支='" & wShusiKbn & "予算"
            sqlstr &= "' and 西暦年度=" & (mdl_西暦開始年 + mdl_nendo - 1).ToString.Trim
            sqlstr &= " group by 会計名コード order by 会計名コード"
            dbSyain = New clsDB(sqlstr)
            dbSyain.pConn = mdl_connection
            dbSyain.read()
            dtSyain = dbSyain.pTable
            wMax = dtSyain.Rows.Count - 1
            ' Each aggregate row is matched to the first grid row with the same gCD; codes with no
            ' grid row are skipped, and grid rows with no match keep 0.
            For i = 0 To wMax
                For j As Int32 = 0 To DgvEx1.Rows.Count - 1
                    If dtSyain.Rows(i).Item("会計名コード") = DgvEx1.Rows(j).Cells("gCD").Value Then
                        DgvEx1.Rows(j).Cells("g前年度予算額").Value = dtSyain.Rows(i)("sum予算額")
                        Exit For
                    End If
                Next
            Next
            '予算取込分予算額、備考
            sqlstr = "select 会計名コード,sum(予算額) as sum予算額,sum(前年度予算額) as sum前予算額,min(支払先) as min備考 from 会計管理 where 収支='" & wShusiKbn & "予算"
            ' Only rows flagged 予算取込フラグ=1 for the current year count; Button12 uses the same flag
            ' to find the rows it updates.
            sqlstr &= "' and 西暦年度=" & (mdl_西暦開始年 + mdl_nendo).ToString.Trim
            sqlstr &= " and 予算取込フラグ=1"
            sqlstr &= " group by 会計名コード order by 会計名コード"
            dbSyain = New clsDB(sqlstr)
            dbSyain.pConn = mdl_connection
            dbSyain.read()
            dtSyain = dbSyain.pTable
            wMax = dtSyain.Rows.Count - 1
            For i = 0 To wMax
                For j As Int32 = 0 To DgvEx1.Rows.Count - 1
                    If dtSyain.Rows(i).Item("会計名コード") = DgvEx1.Rows(j).Cells("gCD").Value Then
                        DgvEx1.Rows(j).Cells("g予算額").Value = dtSyain.Rows(i)("sum予算額")
                        DgvEx1.Rows(j).Cells("g前年度予算額").Value = dtSyain.Rows(i)("sum前予算額")
                        ' min(支払先) gives one note per code; a null note or "0" is shown as blank.
                        If IsDBNull(dtSyain.Rows(i)("min備考")) Then
                            DgvEx1.Rows(j).Cells("g備考").Value = ""
                        ElseIf dtSyain.Rows(i)("min備考") = "0" Then
                            DgvEx1.Rows(j).Cells("g備考").Value = ""
                        Else
                            DgvEx1.Rows(j).Cells("g備考").Value = dtSyain.Rows(i)("min備考")
                        End If
                        Exit For
                    End If
                Next
            Next
        End Using
    End Sub
    ''' <summary>
    ''' Column 5 is the note column, so the IME is turned on only there for Japanese text and
    ''' disabled in the numeric and code columns.
    ''' </summary>
    Private Sub DgvEx1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvEx1.CellEnter
        Dim irec As Integer
        irec = e.ColumnIndex

        Select Case irec
            Case 5
                DgvEx1.ImeMode = ImeMode.On

            Case Else
                DgvEx1.ImeMode = ImeMode.Disable
        End Select
        ' When the user enters the new-row line, the code is copied from the row above if that row
        ' exists and has a code, and the note column is preset to "収入".
        If DgvEx1.CurrentRow.IsNewRow = True Then
            If DgvEx1.Rows.Count > 1 Then
                If Not IsDBNull(DgvEx1.Rows(e.RowIndex - 1).Cells(0).Value) Then
                    DgvEx1.Rows(e.RowIndex).Cells(0).Value = DgvEx1.Rows(e.RowIndex - 1).Cells(0).Value
                End If
            End If
            DgvEx1.Rows(e.RowIndex).Cells(5).Value = "収入"
        End If

    End Sub

    ''' <summary>
    ''' Closes without saving. On the income screen the totals go back through module variables; the
    ''' expense screen resets them to 0. IsNumeric accepts the comma-grouped text that sub合計計算
    ''' writes, e.g. "1,234".
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If wShusiKbn = "収入" Then
            If IsNumeric(lbl予算額計.Text) Then
                mdl_yIn予算収入 = lbl予算額計.Text
            Else
                mdl_yIn予算収入 = 0
            End If
            If IsNumeric(lbl前年予算額計.Text) Then
                mdl_yIn前年予算収入 = lbl前年予算額計.Text
            Else
                mdl_yIn前年予算収入 = 0
            End If
            If IsNumeric(lbl比較増減.Text) Then
                mdl_yIn比較収入 = lbl比較増減.Text
            Else
                mdl_yIn比較収入 = 0
            End If
        Else
            mdl_yIn予算収入 = 0
            mdl_yIn前年予算収入 = 0
            mdl_yIn比較収入 = 0
        End If
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' vbNo equals DialogResult.No, so only an explicit "No" cancels.
        If MessageBox.Show("重複した予算データを削除します。", "確認", MessageBoxButtons.YesNo) = vbNo Then
            Exit Sub
        End If
        Using cnDB = New OleDb.OleDbConnection
            Using cm = New OleDb.OleDbCommand
                cnDB.ConnectionString = mdl_conn
                cnDB.Open()
                cm.Connection = cnDB
                ' Removes every imported row for the current western year whose 元号 is '令和' and 年度
                ' is 1, for income and expense alike; the grid itself is not reloaded.
                sqlstr = "delete from 会計管理 where 西暦年度=" & mdl_西暦開始年 + mdl_nendo
                sqlstr &= " and 予算取込フラグ=1 and 元号='令和' and 年度=1"
                cm.CommandText = sqlstr
                cm.ExecuteNonQuery()
            End Using
        End Using
        MessageBox.Show("収入、支出とも終了ボタンで終了してください。")
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click

    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click

    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click

    End Sub

    ''' <summary>
    ''' For each grid row, looks up the previous year's imported row with the same 節 and code and
    ''' copies its 支払先 into the note column; rows with no match keep their current note.
    ''' </summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Dim wFilter As String
        wFilter = ""
        If MessageBox.Show("前年の備考をコピーしますか？", "確認", MessageBoxButtons.YesNo) = vbYes Then
            For i As Int32 = 0 To DgvEx1.Rows.Count - 1
                wFilter = "西暦年度=" & (mdl_nendo + mdl_西暦開始年 - 1)
                ' Concatenating with "" turns a Nothing cell into an empty string before it is
                ' passed to fncSqlEescape; the 節 value is placed in the filter without quotes.
                wFilter += " and 節=" & fncSqlEescape(DgvEx1.Item(1, i).Value & "")
                wFilter += " and 会計名コード='" & DgvEx1.Item(0, i).Value.ToString & "'"
                DvBikoZ.RowFilter = wFilter
                If DvBikoZ.Count > 0 Then
                    DgvEx1.Item(5, i).Value = DvBikoZ.Item(0).Item("支払先").ToString
                End If
            Next
        End If
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click

    End Sub

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click

    End Sub

    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click

    End Sub

    ''' <summary>
    ''' Saves every grid row: it updates the current year's imported row for that code if one
    ''' exists, otherwise it inserts one, then records history, hands back the totals and closes.
    ''' </summary>
    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        Dim seq As Decimal
        Dim wKou As String
        Dim wMoku As String
        Try
            ' EndEdit commits the cell being edited so its value is saved; selecting the button
            ' also moves focus off the grid.
            DgvEx1.EndEdit()
            Using connection As New System.Data.OleDb.OleDbConnection
                Using command As New System.Data.OleDb.OleDbCommand
                    connection.ConnectionString = mdl_conn
                    connection.Open()
                    wKou = ""
                    wMoku = ""
                    Button12.Select()
                    For i As Int32 = 0 To DgvEx1.Rows.Count - 1
                        sqlstr = "select SEQ from 会計管理 where 西暦年度=" & (mdl_西暦開始年 + mdl_nendo)
                        sqlstr &= " and 会計名コード='" & DgvEx1.Rows(i).Cells("gCD").Value & "' and 予算取込フラグ=1"

                        wdb = New clsDB(sqlstr)
                        wdb.pConn = connection
                        wdb.read()
                        ' No matching row, or a stored SEQ of 0, is treated as "insert".
                        If wdb.pTable.Rows.Count = 0 Then
                            seq = 0
                        Else
                            seq = wdb.pTable.Rows(0).Item("SEQ")
                        End If

                        ' OleDb fills ? markers by position and ignores parameter names, so the
                        ' collection is cleared for each row and values must be added in the same
                        ' order as the markers.
                        command.Parameters.Clear()
                        If seq = 0 Then
                            sqlstr = "select max(SEQ) as MAXNO from 会計管理"
                            wdb = New clsDB(sqlstr)
                            wdb.pConn = connection

                            wdb.read()
                            ' max(SEQ) is null on an empty table, so the first SEQ becomes 1;
                            ' otherwise it is the largest SEQ in the whole table plus 1, e.g. 57
                            ' gives 58.
                            If IsNumeric(wdb.pTable.Rows(0).Item("MAXNO")) Then
                                seq = wdb.pTable.Rows(0).Item("MAXNO") + 1
                            Else
                                seq = 1
                            End If
                            sqlstr = "select 項,目 from 会計科目マスタ where 会計名コード='"
                            sqlstr &= DgvEx1.Rows(i).Cells("gCD").Value.ToString.Trim
                            sqlstr &= "' and 年度=" & mdl_nendo + mdl_西暦開始年
                            wdb = New clsDB(sqlstr)
                            wdb.pConn = connection
                            wdb.read()
                            ' The code must exist in the master for this year; otherwise Rows(0)
                            ' throws, the catch shows the message, and rows already written stay
                            ' written.
                            wKou = wdb.pTable.Rows(0).Item("項")
                            wMoku = wdb.pTable.Rows(0).Item("目")
                            sqlstr = "insert into 会計管理 values(" & mdl_nendo
                            ' Builds an Access date literal for the first day of the start month,
                            ' e.g. year 2023 and month 4 give #2023/04/01#.
                            sqlstr &= ",#" & (mdl_西暦開始年 + mdl_nendo).ToString() & "/"
                            sqlstr &= mdl_dateStart.Month.ToString("00") & "/01#,?"
                            sqlstr &= ",0,'当初予算額',?"
                            sqlstr &= "," & fncNulRep0(DgvEx1.Rows(i).Cells("g予算額").Value).ToString.Trim
                            sqlstr &= ",0,0"
                            sqlstr &= ",0,0," & fncNulRep0(DgvEx1.Rows(i).Cells("g予算額").Value).ToString.Trim
                            sqlstr &= ",0,''," & fncNulRep0(DgvEx1.Rows(i).Cells("g前年度予算額").Value).ToString.Trim
                            sqlstr &= "," & fncNulRep0(DgvEx1.Rows(i).Cells("g比較増減").Value).ToString.Trim
                            ' The insert lists values in the table's column order with no column
                            ' names, so its layout must follow the 会計管理 column order. Its seven ?
                            ' markers take, in order, CD, Biko, Shusi, Kou, Moku, Setsu and Gengo.
                            sqlstr &= "," & seq & ",1,?,?,?"
                            sqlstr &= ",?"
                            sqlstr &= ",'" & mdl_nendo.ToString("#") & "','" & mdl_dateStart.Month.ToString & "','1',?,0"
                            sqlstr &= "," & mdl_西暦開始年 + mdl_nendo
                            sqlstr &= ",''"
                            sqlstr &= ")"
                            command.Parameters.AddWithValue("@CD", DgvEx1.Rows(i).Cells("gCD").Value.ToString.Trim)
                            command.Parameters.AddWithValue("@Biko", DgvEx1.Rows(i).Cells("g備考").Value.ToString.Trim)
                            command.Parameters.AddWithValue("@Shusi", wShusiKbn & "予算")
                            command.Parameters.AddWithValue("@Kou", wKou.Trim)
                            command.Parameters.AddWithValue("@Moku", wMoku.Trim)
                            command.Parameters.AddWithValue("@Setsu", DgvEx1.Rows(i).Cells("g節").Value.ToString.Trim)
                            command.Parameters.AddWithValue("@Gengo", "" & mdl_gengo)
                        Else
                            ' An existing row gets the grid's budget as both 予算額 and 当初予算; the
                            ' single ? is the note.
                            sqlstr = "update 会計管理 set 予算額=" & fncNulRep0(DgvEx1.Rows(i).Cells("g予算額").Value).ToString.Trim
                            sqlstr &= ",当初予算=" & fncNulRep0(DgvEx1.Rows(i).Cells("g予算額").Value).ToString.Trim
                            sqlstr &= ",前年度予算額=" & fncNulRep0(DgvEx1.Rows(i).Cells("g前年度予算額").Value).ToString.Trim
                            sqlstr &= ",比較増減=" & fncNulRep0(DgvEx1.Rows(i).Cells("g比較増減").Value).ToString.Trim
                            sqlstr &= ",摘要='当初予算額'"
                            sqlstr &= ",支払先=?"
                            sqlstr &= " where SEQ=" & seq
                            command.Parameters.AddWithValue("@Biko", DgvEx1.Rows(i).Cells("g備考").Value.ToString.Trim)
                        End If
                        command.Connection = connection
                        command.CommandText = sqlstr
                        command.ExecuteNonQuery()
                    Next
                    ' Called once after all rows have been written, with the form title.
                    Call sub履歴登録("", Me.Text)
                End Using
            End Using
            ' The same hand-back of totals as Button1, done only after a successful save.
            If wShusiKbn = "収入" Then
                If IsNumeric(lbl予算額計.Text) Then
                    mdl_yIn予算収入 = lbl予算額計.Text
                Else
                    mdl_yIn予算収入 = 0
                End If
                If IsNumeric(lbl前年予算額計.Text) Then
                    mdl_yIn前年予算収入 = lbl前年予算額計.Text
                Else
                    mdl_yIn前年予算収入 = 0
                End If
                If IsNumeric(lbl比較増減.Text) Then
                    mdl_yIn比較収入 = lbl比較増減.Text
                Else
                    mdl_yIn比較収入 = 0
                End If
            Else
                mdl_yIn予算収入 = 0
                mdl_yIn前年予算収入 = 0
                mdl_yIn比較収入 = 0
            End If
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "F12登録でエラー")
            Exit Sub
        End Try
    End Sub

    Private Sub DgvEx1_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DgvEx1.CellValidating

    End Sub

    Private Sub DgvEx1_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvEx1.CellValueChanged
        ' Columns 2 and 3 are the budget and previous-year amounts. For example, 1,200 and 1,000
        ' give a difference of 200. Writing the difference raises this event for column 4, which
        ' the condition ignores, so there is no recursion.
        If e.RowIndex >= 0 AndAlso (e.ColumnIndex = 2 Or e.ColumnIndex = 3) Then
            DgvEx1.Rows(e.RowIndex).Cells("g比較増減").Value = fncNulRep0(DgvEx1.Rows(e.RowIndex).Cells("g予算額").Value) - fncNulRep0(DgvEx1.Rows(e.RowIndex).Cells("g前年度予算額").Value)
            Call sub合計計算()
        End If
    End Sub
    Private Sub DgvEx1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DgvEx1.DataError
        ' With this handler attached, the grid shows no default error dialog; only the two amount
        ' columns give a message.
        If e.ColumnIndex = 2 OrElse e.ColumnIndex = 3 Then
            MessageBox.Show("数値を入力してください。", "入力エラー")
        End If
    End Sub
    ''' <summary>
    ''' Recalculates all three totals from scratch over every grid row, including the empty new row,
    ''' and writes them as comma-grouped text.
    ''' </summary>
    Private Sub sub合計計算()
        Dim wK予算 As Decimal
        Dim wZen As Decimal
        Dim wHik As Decimal
        wK予算 = 0
        wZen = 0
        wHik = 0
        For i As Int32 = 0 To DgvEx1.Rows.Count - 1
            wK予算 = wK予算 + fncNulRep0(DgvEx1.Rows(i).Cells("g予算額").Value)
            wZen = wZen + fncNulRep0(DgvEx1.Rows(i).Cells("g前年度予算額").Value)
            wHik = wHik + fncNulRep0(DgvEx1.Rows(i).Cells("g比較増減").Value)
        Next
        lbl予算額計.Text = wK予算.ToString("#,##0")
        lbl前年予算額計.Text = wZen.ToString("#,##0")
        lbl比較増減.Text = wHik.ToString("#,##0")
    End Sub

    ''' <summary>
    ''' Runs when either total label changes and shows the expense total minus the income total,
    ''' e.g. 1,500,000 and 1,200,000 give "300,000"; on the income screen the message label is
    ''' hidden.
    ''' </summary>
    Private Sub lbl予算額計_TextChanged(sender As Object, e As EventArgs) Handles lbl収入計予算.TextChanged, lbl予算額計.TextChanged
        If IsNumeric(lbl収入計予算.Text) Then
            If IsNumeric(lbl予算額計.Text) Then
                lbl収入計msg.Text = "(予算額　差)　　" & (CDec(lbl予算額計.Text) - CDec(lbl収入計予算.Text)).ToString("#,##0")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Loads all of the previous year's imported rows. Copy() detaches the table from the reader,
    ''' so DvBikoZ stays usable after the connection closes and after wdb is reused.
    ''' </summary>
    Private Sub SubBikoMk()
        Using conDB As New System.Data.OleDb.OleDbConnection
            conDB.ConnectionString = mdl_conn
            conDB.Open()
            sqlstr = "select * from 会計管理"
            sqlstr &= " where 予算取込フラグ=1"
            sqlstr &= " and 西暦年度=" & mdl_nendo + mdl_西暦開始年 - 1
            wdb = New clsDB(sqlstr)
            wdb.pConn = conDB
            wdb.read()
            wTableC = wdb.pTable.Copy()
            DvBikoZ = New DataView(wTableC)
        End Using
    End Sub
End Class
