' Lets the user edit the remark text (備考) in the work table wk決算書備考 for one 項 and one year. That
' year is always mdl_nendo + mdl_西暦開始年. The caller sets pr項１, pr集計 and pr集計_Si before the form
' loads. Load takes a snapshot of this and last year's rows into DvBikoZ, prunes and tops up the
' current year's rows against 会計科目マスタ, then binds income rows (収支=1) to DgvEx1 and expense rows
' (収支=2) to DgvEx2. F8 copies last year's remarks into the grids from that snapshot, F12 writes
' every grid row back and closes, and F1 closes without saving.
Imports System.Data.OleDb

Public Class frmKessanBiko
    ''' <summary>
    ''' Scratch query helper and SQL text, overwritten by each method that queries; no method relies
    ''' on their values surviving from another call.
    ''' </summary>
    Dim wdb As clsDB
    Dim sqlstr As String

    ''' <summary>
    ''' Tables bound to DgvEx1 (income) and DgvEx2 (expense) by sub会計名表示; grid edits land here, and
    ''' Button12 reads them back row by row.
    ''' </summary>
    Dim wTable1 As New DataTable
    Dim wTable2 As New DataTable

    ''' <summary>
    ''' The 項 this form works on; it must be set through pr項１ before the form loads, since Load
    ''' copies it to lbl会計 and every query filters on it.
    ''' </summary>
    Dim wKou1 As String
    Public Property pr項１() As String
        Set(ByVal value As String)
            wKou1 = value
        End Set
        Get
            pr項１ = wKou1
        End Get
    End Property

    ''' <summary>
    ''' When True, the income grid lists only rows whose 会計名コード contains 'z' and relabels its first
    ''' two columns; when False it lists only the other rows.
    ''' </summary>
    Dim wFlgShukei As Boolean
    Public Property pr集計() As Boolean
        Set(ByVal value As Boolean)
            wFlgShukei = value
        End Set
        Get
            pr集計 = wFlgShukei
        End Get
    End Property
    ''' <summary>
    ''' Same switch as wFlgShukei, applied to the expense grid.
    ''' </summary>
    Dim wFlgShukei_Si As Boolean
    Public Property pr集計_Si() As Boolean
        Set(ByVal value As Boolean)
            wFlgShukei_Si = value
        End Set
        Get
            pr集計_Si = wFlgShukei_Si
        End Get
    End Property

    ''' <summary>
    ''' F1 closes, F8 copies last year's remarks and then returns focus to the income grid, and F12
    ''' saves and closes; each key calls the button handler directly, passing Nothing as the event
    ''' args.
    ''' </summary>
    Private Sub frmKessanBiko_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F1
                Button1.Select()
                Button1_Click(Me, Nothing)

            Case Keys.F8
                Button8.Select()
                Button8_Click(Me, Nothing)
                DgvEx1.Select()
            Case Keys.F12
                Button12.Select()
                Button12_Click(Me, Nothing)
        End Select
    End Sub

    Private Sub Form1_Load(sender As Object, e As System.EventArgs) Handles Me.Load

        ' Module-wide connection that sub会計名表示 hands to clsDB; only its connection string is set
        ' here.
        mdl_connection = New OleDbConnection
        mdl_connection.ConnectionString = mdl_conn

        ' Must come before SubBikoMk, which filters on lbl会計.Text rather than on wKou1.
        lbl会計.Text = wKou1

        ' Takes the snapshot before the pruning and insert below; those only touch the current
        ' year, so the previous-year rows used by F8 are not affected.
        SubBikoMk()


        Using OleCon As OleDbConnection = New OleDbConnection
            OleCon.ConnectionString = mdl_conn
            OleCon.Open()
            Dim Table As DataTable = New DataTable
            Using grp_command As OleDbCommand = New OleDbCommand
                grp_command.Connection = OleCon
                ' Reads the remark rows of every year and every 項, so one code can be checked more
                ' than once; the delete below only ever removes current-year rows.
                sqlstr = "select 会計名コード,会計名 from wk決算書備考"
                wdb = New clsDB(sqlstr)
                wdb.pConn = OleCon
                wdb.read()
                Table = wdb.pTable.Copy
                For i As Integer = 0 To Table.Rows.Count - 1
                    sqlstr = "select 会計名コード,項,目,節 from 会計科目マスタ"
                    sqlstr += " where 会計名コード='" & Replace(Table.Rows(i).Item("会計名コード").ToString, "'", "''") & "'"
                    sqlstr += " and 年度=" & mdl_nendo + mdl_西暦開始年
                    wdb = New clsDB(sqlstr)
                    wdb.pConn = OleCon
                    wdb.read()
                    ' A code with no 会計科目マスタ row for this year loses its current-year remark rows,
                    ' unless the code starts with 'z'. For example, 'z01' is kept, while '101'
                    ' with no master row is deleted.
                    If wdb.pTable.Rows.Count = 0 Then
                        If Table.Rows(i).Item("会計名コード").ToString.Substring(0, 1) <> "z" Then
                            sqlstr = "delete from wk決算書備考"
                            sqlstr += " where 会計名コード=?"
                            sqlstr += " and 西暦年=" & mdl_nendo + mdl_西暦開始年
                            grp_command.CommandText = sqlstr
                            grp_command.Parameters.Clear()
                            grp_command.Parameters.AddWithValue("@会計名コード", Table.Rows(i).Item("会計名コード").ToString)
                            grp_command.ExecuteNonQuery()
                        End If

                    End If
                Next
                ' This year's codes of the book that have no remark row yet get one (会計名 is the 節).
                sqlstr = "insert into wk決算書備考(会計名コード,会計名,目,収支,項,西暦年)"
                ' OleDb fills the ? placeholders by position, so the values below must be added in
                ' the order 項, 年度, 西暦年. A 収支 of '収入' becomes 1 and any other value becomes 2. A
                ' code that already has a current-year row under any 項 is not inserted, because
                ' the NOT IN subquery filters on 西暦年 only.
                sqlstr += " select 会計名コード,節,目,IIf(収支='収入',1,2),項,年度 from 会計科目マスタ where 項=? and 年度=?"
                sqlstr += " and 会計名コード not in (select 会計名コード from wk決算書備考 where 西暦年=?)"
                grp_command.CommandText = sqlstr
                grp_command.Parameters.Clear()
                grp_command.Parameters.AddWithValue("@項", wKou1)
                grp_command.Parameters.AddWithValue("@年度", mdl_nendo + mdl_西暦開始年)
                grp_command.Parameters.AddWithValue("@西暦年", mdl_nendo + mdl_西暦開始年)
                grp_command.ExecuteNonQuery()
            End Using
        End Using

        Call sub会計名表示(1) '収入科目の入力ＧＲＩＤ設定
        Call sub会計名表示(2) '支出科目の入力ＧＲＩＤ設定

    End Sub

    ''' <summary>
    ''' Loads the current year's rows for wKou1 with 収支=pKbn (1 is income, 2 is expense) and binds
    ''' them to the matching grid. The columns arrive as 目, 会計名, 備考, 収支, 項, and the index-based
    ''' formatting below depends on that order.
    ''' </summary>
    Private Sub sub会計名表示(ByVal pKbn As Integer)

        sqlstr = "select 目,会計名,備考,収支,項 from wk決算書備考"
        sqlstr += " where 西暦年=" & mdl_nendo + mdl_西暦開始年
        sqlstr += " and 収支=" & pKbn & " and 項='" & Replace(wKou1, "'", "''") & "'"
        ' With the flag set, only codes containing 'z' anywhere are listed; without it, only codes
        ' lacking 'z'. Each grid therefore shows one of the two sets and never both.
        If pKbn = 1 Then
            If wFlgShukei Then
                sqlstr += " and 会計名コード like '%z%'"
            Else
                sqlstr += " and 会計名コード not like '%z%'"
            End If
        End If
        If pKbn = 2 Then
            If wFlgShukei_Si Then
                sqlstr += " and 会計名コード like '%z%'"
            Else
                sqlstr += " and 会計名コード not like '%z%'"
            End If
        End If

        sqlstr += " order by 収支,会計名コード"

        wdb = New clsDB(sqlstr)
        wdb.pConn = mdl_connection
        wdb.read()

        If pKbn = 1 Then
            wTable1 = wdb.pTable
            DgvEx1.DataSource = wTable1
            For i As Integer = 0 To DgvEx1.Columns.Count - 1
                DgvEx1.Columns(i).DefaultCellStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 11)
            Next
            ' Columns 0 and 1 identify the row and stay read-only. Columns 3 and 4 are hidden but
            ' stay in the table, because Button12 needs 項 to find the row.
            DgvEx1.Columns(0).ReadOnly = True
            DgvEx1.Columns(0).Width = 170
            DgvEx1.Columns(1).ReadOnly = True
            DgvEx1.Columns(1).Width = 170
            ' Summary rows show 目 in the second column, so the headers shift by one.
            If wFlgShukei Then
                DgvEx1.Columns(0).HeaderText = "--"
                DgvEx1.Columns(1).HeaderText = "目"
            Else
                DgvEx1.Columns(0).HeaderText = "目"
                DgvEx1.Columns(1).HeaderText = "節"
            End If
            DgvEx1.Columns(2).Width = 500
            DgvEx1.Columns(3).Visible = False
            DgvEx1.Columns(4).Visible = False
            DgvEx1.RowHeadersWidth = 30
        Else
            wTable2 = wdb.pTable
            DgvEx2.DataSource = wTable2
            For i As Integer = 0 To DgvEx2.Columns.Count - 1
                DgvEx2.Columns(i).DefaultCellStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 11)
            Next
            DgvEx2.Columns(0).ReadOnly = True
            DgvEx2.Columns(0).Width = 170
            DgvEx2.Columns(1).ReadOnly = True
            DgvEx2.Columns(1).Width = 170
            If wFlgShukei_Si Then
                DgvEx2.Columns(0).HeaderText = "--"
                DgvEx2.Columns(1).HeaderText = "目"
            Else
                DgvEx2.Columns(0).HeaderText = "目"
                DgvEx2.Columns(1).HeaderText = "節"
            End If
            DgvEx2.Columns(2).Width = 500
            DgvEx2.Columns(3).Visible = False
            DgvEx2.Columns(4).Visible = False
            DgvEx2.RowHeadersWidth = 30
        End If


    End Sub

    ''' <summary>
    ''' Turns the IME on only in the 備考 column, where free text is typed, and disables it in every
    ''' other column.
    ''' </summary>
    Private Sub DgvEx1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvEx1.CellEnter
        Dim col As Integer
        col = e.ColumnIndex

        Select Case col
            Case 2
                DgvEx1.ImeMode = Windows.Forms.ImeMode.On
            Case Else
                DgvEx1.ImeMode = Windows.Forms.ImeMode.Disable
        End Select
    End Sub

    Private Sub DgvEx2_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvEx2.CellEnter
        Dim col As Integer
        col = e.ColumnIndex

        Select Case col
            Case 2
                DgvEx2.ImeMode = Windows.Forms.ImeMode.On
            Case Else
                DgvEx2.ImeMode = Windows.Forms.ImeMode.Disable
        End Select
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Call Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

    End Sub


    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click

    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click

    End Sub

    Dim DvBikoZ As DataView

    ''' <summary>
    ''' After a Yes, each grid row is looked up in the DvBikoZ snapshot for the year before,
    ''' matching 目, 会計名 and 収支. For example, with a current year of 2024 the filter uses 西暦年=2023.
    ''' The first match's 備考 overwrites column 2, and rows with no match keep their text. Nothing is
    ''' saved until F12.
    ''' </summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click

        Dim findstr As String = ""

        If MessageBox.Show("前年の備考をコピーしますか？", "確認",
            MessageBoxButtons.YesNo) = DialogResult.Yes Then

            For i As Integer = 0 To DgvEx1.Rows.Count - 1
                findstr = "西暦年=" & mdl_nendo + mdl_西暦開始年 - 1
                findstr += " and 目=" & fncSqlEescape(DgvEx1.Item(0, i).Value.ToString)
                findstr += " and 会計名=" + fncSqlEescape(DgvEx1.Item(1, i).Value.ToString) + " and 収支=1"
                DvBikoZ.RowFilter = findstr
                If DvBikoZ.Count > 0 Then
                    DgvEx1.Item(2, i).Value = DvBikoZ(0).Item("備考").ToString
                End If

            Next

            ' Same pass for the expense grid, matching 収支=2.
            For i As Integer = 0 To DgvEx2.Rows.Count - 1
                findstr = "西暦年=" & mdl_nendo + mdl_西暦開始年 - 1
                findstr += " and 目=" & fncSqlEescape(DgvEx2.Item(0, i).Value.ToString)
                findstr += " and 会計名=" + fncSqlEescape(DgvEx2.Item(1, i).Value.ToString) + " and 収支=2"
                DvBikoZ.RowFilter = findstr
                If DvBikoZ.Count > 0 Then
                    DgvEx2.Item(2, i).Value = DvBikoZ(0).Item("備考").ToString
                End If

            Next

        End If
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click

    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click

    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click

    End Sub

    ''' <summary>
    ''' EndEdit runs first so that a cell still being edited is committed to wTable1/wTable2 before
    ''' they are read. Every row is written back, changed or not, keyed by 会計名, 項, 目, 収支 and year.
    ''' On any exception the message is shown and the form stays open, and rows already updated keep
    ''' their new text.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        Try

            DgvEx1.EndEdit()
            DgvEx2.EndEdit()

            Using OleCon As OleDbConnection = New OleDbConnection
                OleCon.ConnectionString = mdl_conn
                OleCon.Open()

                Using grp_command As OleDbCommand = New OleDbCommand
                    grp_command.Connection = OleCon

                    For i As Integer = 0 To wTable1.Rows.Count - 1
                        ' The ? placeholders are filled by position, so the AddWithValue calls
                        ' must stay in the order 備考, 会計名, 項, 目.
                        sqlstr = "update wk決算書備考 set 備考=?"
                        sqlstr += " where 会計名=?"
                        sqlstr += " and 項=?"
                        sqlstr += " and 目=?"
                        sqlstr += " and 収支=1"
                        sqlstr += " and 西暦年=" & mdl_nendo + mdl_西暦開始年
                        grp_command.CommandText = sqlstr
                        grp_command.Parameters.Clear()
                        grp_command.Parameters.AddWithValue("@備考", wTable1.Rows(i).Item("備考").ToString)
                        grp_command.Parameters.AddWithValue("@会計名", wTable1.Rows(i).Item("会計名").ToString)
                        grp_command.Parameters.AddWithValue("@項", wTable1.Rows(i).Item("項").ToString)
                        grp_command.Parameters.AddWithValue("@目", wTable1.Rows(i).Item("目").ToString)
                        grp_command.ExecuteNonQuery()
                    Next
                    ' Same update for expense rows, with 収支 fixed at 2.
                    For i As Integer = 0 To wTable2.Rows.Count - 1
                        sqlstr = "update wk決算書備考 set 備考=?"
                        sqlstr += " where 会計名=?"
                        sqlstr += " and 項=?"
                        sqlstr += " and 目=?"
                        sqlstr += " and 収支=2"
                        sqlstr += " and 西暦年=" & mdl_nendo + mdl_西暦開始年
                        grp_command.CommandText = sqlstr
                        grp_command.Parameters.Clear()
                        grp_command.Parameters.AddWithValue("@備考", wTable2.Rows(i).Item("備考").ToString)
                        grp_command.Parameters.AddWithValue("@会計名", wTable2.Rows(i).Item("会計名").ToString)
                        grp_command.Parameters.AddWithValue("@項", wTable2.Rows(i).Item("項").ToString)
                        grp_command.Parameters.AddWithValue("@目", wTable2.Rows(i).Item("目").ToString)
                        grp_command.ExecuteNonQuery()
                    Next

                End Using
            End Using


            Call Me.Close()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "F12登録でエラー")
        End Try

    End Sub

    ''' <summary>
    ''' Handles both CellValidated and CellEndEdit, so the 備考 text is passed through fnc文字数で作成 with
    ''' 36 and trimmed when editing ends and again when the cell is left. DBNull cells loaded from
    ''' the database are left unchanged.
    ''' </summary>
    Private Sub DgvEx1_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvEx1.CellValidated, DgvEx1.CellEndEdit
        If e.ColumnIndex = 2 And IsDBNull(DgvEx1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) = False Then
            DgvEx1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = fnc文字数で作成(DgvEx1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString, 36).Trim
        End If
    End Sub

    ''' <summary>
    ''' Same as for DgvEx1, but expense remarks use 32 as the argument.
    ''' </summary>
    Private Sub DgvEx2_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvEx2.CellValidated, DgvEx2.CellEndEdit
        If e.ColumnIndex = 2 And IsDBNull(DgvEx2.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) = False Then
            DgvEx2.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = fnc文字数で作成(DgvEx2.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString, 32).Trim
        End If
    End Sub

    Private Sub DgvEx1_Validated(sender As Object, e As EventArgs)

    End Sub

    Private Sub DgvEx2_Validated(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Builds DvBikoZ, the view that Button8 filters, from this 項's rows for the current and
    ''' previous year (西暦年 &gt;= year - 1). It wraps a copy of the table, so later inserts and grid
    ''' edits do not change it.
    ''' </summary>
    Private Sub SubBikoMk()

        Using OleCon As OleDbConnection = New OleDbConnection
            OleCon.ConnectionString = mdl_conn
            OleCon.Open()

            Dim Table As DataTable = New DataTable
            sqlstr = "select * from wk決算書備考"
            sqlstr += " where 項='" + Replace(lbl会計.Text, "'", "''") + "'"
            sqlstr += " and 西暦年>=" & mdl_nendo + mdl_西暦開始年 - 1
            wdb = New clsDB(sqlstr)
            wdb.pConn = OleCon
            wdb.read()

            Table = wdb.pTable.Copy
            DvBikoZ = New DataView(Table)
        End Using
    End Sub

End Class
