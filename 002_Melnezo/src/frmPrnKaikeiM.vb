' Shows account-name master rows for a selected level in a grid with a checkbox per row, then
' prints the checked names as index labels. Choosing an item in cmbテーブル runs sub会計名表示, which
' rebuilds the grid columns and reads rows for the year. Button1 copies the grid into a DataTable
' keyed by column headers, adds blank slots before the start position, and keeps the checked names
' in _printTbl. Prn_Index then fills a report from _printTbl and opens a print preview.
Imports System.Data.OleDb
Imports jp.co.systembase.report
Imports jp.co.systembase.report.data
Imports jp.co.systembase.report.renderer

Public Class frmPrnKaikeiM
    Private sqlstr As String
    Private wTable As DataTable
    Private wTable2 As DataTable
    ''' <summary>
    ''' Holds the No/Name rows built by Button1_Click; Prn_Index uses it as the report data source.
    ''' </summary>
    Private _printTbl As DataTable
    Private wRowNo As Integer
    Private wdb As clsDB
    Dim StrKaikeiCode As String = ""

    ''' <summary>
    ''' Points the shared mdl_connection at mdl_conn, fills the combo box and makes the grid
    ''' whole-row select with no user-added or deleted rows.
    ''' </summary>
    Private Sub frmPrnKaikeiM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            mdl_connection = New OleDbConnection
            mdl_connection.ConnectionString = mdl_conn
            subCmb作成()

            DgvEx1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            DgvEx1.AllowUserToAddRows = False
            DgvEx1.AllowUserToDeleteRows = False

            ' Landscape is preselected, so Prn_Index has a layout even if the user never touches
            ' the radio buttons.
            Rbt01Syubetu.Checked = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "会計名表示エラー")
        End Try
    End Sub
    Private Sub subCmb作成()
        Me.cmbテーブル.Items.Add("会計名（項）")
        Me.cmbテーブル.Items.Add("科目名（目）")
        Me.cmbテーブル.Items.Add("費目名（節）")

    End Sub
    ''' <summary>
    ''' Two columns, matching the two fields of the grouped 項１ query.
    ''' </summary>
    Private Sub subDgvEx1Set_01()
        Dim col_コード As New DataGridViewTextBoxColumn
        col_コード.Name = "gコード"
        col_コード.HeaderText = "コード"
        col_コード.Width = 100
        DgvEx1.Columns.Add(col_コード)

        Dim col_項 As New DataGridViewTextBoxColumn
        col_項.Name = "g項"
        col_項.HeaderText = "会計名（項）"
        col_項.Width = 170
        DgvEx1.Columns.Add(col_項)

    End Sub
    ''' <summary>
    ''' Four columns in the same order as the 会計名コード,項,目,節 query, because values are copied by
    ''' position.
    ''' </summary>
    Private Sub subDgvEx1Set_02()
        '項＝会計名（必須）
        '目＝科目名
        '節＝費目名

        Dim col_コード As New DataGridViewTextBoxColumn
        col_コード.Name = "gコード"
        col_コード.HeaderText = "コード"
        col_コード.Width = 100
        DgvEx1.Columns.Add(col_コード)

        Dim col_項 As New DataGridViewTextBoxColumn
        col_項.Name = "g項"
        col_項.HeaderText = "会計名（項）"
        col_項.Width = 170
        DgvEx1.Columns.Add(col_項)

        Dim col_目 As New DataGridViewTextBoxColumn
        col_目.Name = "g目"
        col_目.HeaderText = "科目名（目）"
        col_目.Width = 170
        DgvEx1.Columns.Add(col_目)

        Dim col_節 As New DataGridViewTextBoxColumn
        col_節.Name = "g節"
        col_節.HeaderText = "費目名（節）"
        col_節.Width = 170
        DgvEx1.Columns.Add(col_節)

    End Sub
    ''' <summary>
    ''' Rebuilds the grid for the current combo text: the column set and query are chosen first,
    ''' rows are copied by index, and then a checkbox column is put in front.
    ''' </summary>
    Private Sub sub会計名表示()
        '項＝会計名（必須）
        '目＝科目名
        '節＝費目名

        'データグリッドビュークリア
        If DgvEx1.Columns.Count > 0 Then
            ' The loop bound is read once, and each pass removes the current first column, so
            ' every column goes.
            For i As Integer = 0 To DgvEx1.Columns.Count - 1
                DgvEx1.Columns.RemoveAt(0)
            Next
        End If
        ' Only 会計名（項） uses the grouped query, which gives one row per 項１ with its first 項. Both
        ' other items share the full four-column query.
        If Me.cmbテーブル.Text = "会計名（項）" Then
            Call subDgvEx1Set_01()
            '会計名（項）の取得 
            sqlstr = "select 項１, First(項) as 項の先頭 from 同一通帳管理"
            ' The year filter is mdl_nendo + mdl_西暦開始年, worked out before the & concatenation and
            ' written into the SQL without quotes.
            sqlstr &= " where 年度=" & mdl_nendo + mdl_西暦開始年
            sqlstr &= " group by 項１"
            sqlstr &= " order by 項１"
        Else
            Call subDgvEx1Set_02()
            sqlstr = "select 会計名コード,項,目,節 from 会計科目マスタ"
            sqlstr &= " where 年度=" & mdl_nendo + mdl_西暦開始年
            sqlstr &= " order by 会計名コード"

        End If

        DgvEx1.Columns(0).Visible = True

        wdb = New clsDB(sqlstr)
        wTable = New DataTable
        Try
            wdb.pConn = mdl_connection
            wdb.read()
            wTable = wdb.pTable

            For i As Integer = 0 To DgvEx1.Columns.Count - 1
                DgvEx1.Columns(i).DefaultCellStyle.Font = New Font("ＭＳ ゴシック", 11)
            Next


            DgvEx1.RowHeadersWidth = 30

            ' Empty rows are added first and then filled by index, so query column ii goes into
            ' grid column ii.
            For i As Integer = 0 To wTable.Rows.Count - 1
                DgvEx1.Rows.Add(1)
            Next
            For i As Integer = 0 To wTable.Rows.Count - 1
                For ii As Integer = 0 To wTable.Columns.Count - 1
                    DgvEx1.Rows(i).Cells(ii).Value = wTable.Rows(i).Item(ii)
                Next
            Next

            ' At this point the grid has 2 or 4 columns, so the check passes on every reload and
            ' the checkbox lands at index 0. Its header 選択 is the name Button1_Click reads.
            Dim chk As New DataGridViewCheckBoxColumn
            If DgvEx1.Columns.Count < 6 Then
                chk.HeaderText = "選択"
                DgvEx1.Columns.Insert(0, chk)
            End If
            ' Every row starts unchecked, so the True test in Button1_Click sees a Boolean rather
            ' than Nothing.
            For i As Integer = 0 To DgvEx1.Rows.Count - 1
                DgvEx1.Rows(i).Cells(0).Value = False
            Next
            'CheckBox
            DgvEx1.Columns(0).Width = 50
            ' Only the checkbox column stays editable.
            For i As Integer = 1 To DgvEx1.ColumnCount - 1
                DgvEx1.Columns(i).ReadOnly = True
            Next
            ' Sorting is turned off so the rows keep the query's order.
            For Each clm As DataGridViewColumn In Me.DgvEx1.Columns
                clm.SortMode = DataGridViewColumnSortMode.NotSortable
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, "会計名・取得エラー")
        End Try

    End Sub

    ''' <summary>
    ''' Builds the label list and prints it. Position n means n-1 blank labels come first, and n
    ''' must be in 1 to 42.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If (Not IsNumeric(num00Ichi.Text)) Then
            MessageBox.Show("印刷開始位置は、数字を入力して下さい", "確認")
            num00Ichi.Focus()
            Exit Sub
        End If
        Dim l_ichi As Integer = CInt(num00Ichi.Text)
        If l_ichi < 1 OrElse l_ichi > 42 Then
            MessageBox.Show("印刷開始位置は、1から42の数字を入力して下さい", "印刷開始位置範囲外")
            num00Ichi.Focus()
            Exit Sub
        End If

        ' The copy names its columns by grid header text, so values are looked up by the visible
        ' headers, such as 選択 or 会計名（項）.
        Dim v As New DataTable
        v = DgvClone(v, DgvEx1)

        v = retDtDgvValue(DgvEx1, v)
        Dim kTbl As DataTable
        kTbl = New DataTable
        kTbl.Columns.Add("No")
        kTbl.Columns.Add("Name")

        Dim WNo As Integer
        ' Example: a start position of 3 adds blank rows No 1 and 2, and the first checked row
        ' gets No 3.
        If l_ichi > 1 Then
            For i As Integer = 1 To l_ichi - 1
                WNo = WNo + 1
                Dim kRow As DataRow = kTbl.NewRow
                kRow("No") = WNo
                kRow("Name") = ""
                kTbl.Rows.Add(kRow)
            Next
        End If

        Dim ChkCnt As Integer = 0
        For i As Integer = 0 To v.Rows.Count - 1
            If v.Rows(i).Item("選択") = True Then
                WNo = WNo + 1
                ChkCnt = ChkCnt + 1
                Dim kRow As DataRow = kTbl.NewRow
                kRow("No") = WNo
                ' Name comes from the column whose header equals the combo text. For 科目名（目） and
                ' 費目名（節）, this picks that column from the four-column grid.
                If Me.cmbテーブル.Text = "会計名（項）" Then
                    kRow("Name") = v.Rows(i).Item("会計名（項）")
                End If
                If Me.cmbテーブル.Text = "科目名（目）" Then
                    kRow("Name") = v.Rows(i).Item("科目名（目）")
                End If
                If Me.cmbテーブル.Text = "費目名（節）" Then
                    kRow("Name") = v.Rows(i).Item("費目名（節）")
                End If
                kTbl.Rows.Add(kRow)
            End If
        Next
        kTbl.AcceptChanges()

        ' The copy is stored before the checks below, so _printTbl is replaced even when printing
        ' stops.
        Me._printTbl = kTbl.Copy()

        ' If nothing is checked, printing stops here even when blank padding rows exist.
        If ChkCnt = 0 Then
            MessageBox.Show("印刷対象行を選択して下さい。", "確認", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If Me._printTbl.Rows.Count = 0 Then
            MessageBox.Show("印刷データがありません。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Prn_Index()

    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
    Private Sub DgvEx1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
        Handles DgvEx1.CellClick

    End Sub
    ''' <summary>
    ''' Adds one DataTable column per grid column, named by its header, in grid order.
    ''' </summary>
    Private Function DgvClone(ByVal pDt As DataTable, ByVal pDgvTarget As DataGridView) As DataTable

        For i As Integer = 0 To pDgvTarget.ColumnCount - 1
            pDt.Columns.Add(pDgvTarget.Columns(i).HeaderText)
        Next
        Return pDt

    End Function
    ''' <summary>
    ''' Copies each grid row's cell values by position into a new row of pDt. Inserting at index i
    ''' in order keeps the grid row order.
    ''' </summary>
    Private Function retDtDgvValue(ByVal pDgvTarget As DataGridView, ByVal pDt As DataTable)
        For i As Integer = 0 To pDgvTarget.Rows.Count - 1
            Dim rw As DataRow = pDt.NewRow
            For iCol As Integer = 0 To pDgvTarget.Columns.Count - 1
                rw(iCol) = pDgvTarget.Rows(i).Cells(iCol).Value
            Next
            pDt.Rows.InsertAt(rw, i)
        Next
        Return pDt

    End Function
    ''' <summary>
    ''' The radio buttons pick the layout file under mdl_AppPath\report: Rbt01Syubetu gives
    ''' landscape and Rbt02Syubetu gives portrait.
    ''' </summary>
    Private Sub Prn_Index()
        Try
            Dim reportFilePath As String = ""

            If Rbt01Syubetu.Checked Then
                reportFilePath = System.IO.Path.Combine(mdl_AppPath, "report", "インデックス（A4横）.rrpt")
            ElseIf Rbt02Syubetu.Checked Then
                reportFilePath = System.IO.Path.Combine(mdl_AppPath, "report", "インデックス（A4縦）2.rrpt")
            End If
            ' If neither button is checked, no file is chosen and nothing prints.
            If reportFilePath = "" Then
                Exit Sub
            End If

            ' The layout is read as JSON and filled from _printTbl, so the report's fields must
            ' match the No and Name column names.
            Dim report As New Report(jp.co.systembase.json.Json.Read(reportFilePath))
            report.Fill(New ReportDataSource(Me._printTbl))
            Dim pages As ReportPages = report.GetPages()

            Dim prtr As renderer.gdi.Printer = New renderer.gdi.Printer(pages)
            prtr.PrintDialog.UseEXDialog = False

            ' Printing goes through the preview window, which opens zoomed to fit and is disposed
            ' once it closes.
            Dim fmv As New renderer.gdi.FmPrintPreview(prtr)
            fmv.StartUpZoomFit = True
            fmv.ShowDialog()
            fmv.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "印刷処理でエラー")
        End Try
    End Sub


    ''' <summary>
    ''' Column 0 is the checkbox column, so this checks every row.
    ''' </summary>
    Private Sub BtnAllTrue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAllTrue.Click
        For iRow As Integer = 0 To DgvEx1.RowCount - 1
            DgvEx1.Item(0, iRow).Value = True
        Next
    End Sub

    Private Sub BtnAllFalse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAllFalse.Click

        For iRow As Integer = 0 To DgvEx1.RowCount - 1
            DgvEx1.Item(0, iRow).Value = False
        Next
    End Sub

    ''' <summary>
    ''' Keeps the start position in 1 to 42. Setting the clamped value fires this handler again, but
    ''' the value is now in range, so it returns quietly.
    ''' </summary>
    Private Sub num00Ichi_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles num00Ichi.ValueChanged
        If num00Ichi.Value < 1 OrElse num00Ichi.Value > 42 Then
            MessageBox.Show("指定できません", "データエラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
            If num00Ichi.Value < 1 Then
                num00Ichi.Value = 1
            Else
                num00Ichi.Value = 42
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each new selection reloads the grid and clears all checks.
    ''' </summary>
    Private Sub cmbテーブル_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbテーブル.SelectedIndexChanged

        Call sub会計名表示()

    End Sub

End Class
