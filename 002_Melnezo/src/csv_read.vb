''' <summary>
''' Maps the columns of a delimited text file onto the columns of a caller-supplied DataTable and
''' hands the file's rows back in that table's schema. The caller sets wTable, and optionally
''' field_names and lblMsg, before the form loads. Load then builds three lists: _list1 holds master
''' columns not yet paired, _list2 holds CSV columns not yet paired, and _list3 holds one row per
''' master column recording which CSV column (csvID) feeds it. Reading a file fills
''' _csvReadDataTable, infers a type per CSV column and fills _list2. The add, add-all and delete
''' handlers move entries between the lists and restore removed entries from the _bak snapshots.
''' bt_reg builds the result, which the caller fetches with GetTable and GetImportColsNameList after
''' the form closes.
''' </summary>
Public Class csv_read
    ''' <summary>
    ''' Master table supplied by the caller. It must be set before Load, because Load clones it
    ''' before any Nothing check, and its column ordinals become the IDs used by every list.
    ''' </summary>
    Public Property wTable As DataTable
    ''' <summary>
    ''' Text shown in Lblinfo on load; Load reads it through the auto-property's backing field
    ''' _lblMsg.
    ''' </summary>
    Public Property lblMsg As String

    ''' <summary>
    ''' Master columns still unpaired (ID = master ordinal, name, datatype). A row is deleted when
    ''' it is paired and rebuilt from _list1_bak when it is unpaired again.
    ''' </summary>
    Private _list1 As New DataTable
    ''' <summary>
    ''' Snapshot of _list1 taken at the end of Load and not changed afterwards; it resets _list1
    ''' before each read and supplies the rows that the delete handlers re-add.
    ''' </summary>
    Private _list1_bak As New DataTable
    ''' <summary>
    ''' CSV columns still unpaired, with ID = CSV field index. It is only cleared and refilled,
    ''' never replaced, so the _list2_view created in Load stays bound to it.
    ''' </summary>
    Private _list2 As New DataTable
    ''' <summary>
    ''' Copy of _list2 taken after types are inferred for the current file; the delete handlers
    ''' rebuild unpaired CSV rows from it by csvID.
    ''' </summary>
    Private _list2_bak As New DataTable
    ''' <summary>
    ''' One row per master column, added in ordinal order, with csvID and name2 set to the paired
    ''' CSV column or DBNull. btadd_Click addresses it by row position, so each row's position must
    ''' equal its ID.
    ''' </summary>
    Private _list3 As New DataTable
    ''' <summary>
    ''' Fully unpaired state of _list3 from Load; it resets _list3 before each read and supplies
    ''' name1 when a pairing is undone.
    ''' </summary>
    Private _list3_bak = New DataTable
    ''' <summary>
    ''' Views sorted by ID. _list1_view and _list3_view must be rebuilt and rebound whenever _list1
    ''' or _list3 is replaced by a copy, because a view keeps pointing at its old table.
    ''' </summary>
    Private _list1_view As New DataView
    Private _list2_view As New DataView
    Private _list3_view As New DataView

    ''' <summary>
    ''' Type names from Data_Chk, indexed by CSV column ordinal; cleared and rebuilt on each
    ''' successful read.
    ''' </summary>
    Private csv_data_type = New List(Of String)

    ''' <summary>
    ''' Empty clone of wTable. data_copy appends the result rows to it, so the returned table has
    ''' wTable's real column names and types.
    ''' </summary>
    Private _original_datatable As DataTable
    ''' <summary>
    ''' Every stored CSV record as strings, one String column per field; a new instance is created
    ''' on each read.
    ''' </summary>
    Private _csvReadDataTable As DataTable
    ''' <summary>
    ''' Schema only: wTable's column types with display names from field_names when given. bt_reg
    ''' copies it as the template for the result.
    ''' </summary>
    Private _masterTable As New DataTable

    'add 2019/09/11
    Private _return_Table As DataTable
    ''' <summary>
    ''' wTable column names of the master columns paired at registration, in _list3 order.
    ''' </summary>
    Private _importColsNameList As New List(Of String)
    ''' <summary>
    ''' Optional display names, one per wTable column by ordinal; a count mismatch stops Load.
    ''' </summary>
    Public Property field_names As List(Of String)
    ''' <summary>
    ''' Suffix removed from master names before btAddAll_Click compares them with CSV header names.
    ''' </summary>
    Private _tempAddComment As String = "（照合項目）"


    ''' <summary>
    ''' Builds the master schema and the three lists, takes the _bak snapshots and binds the grids.
    ''' _list2 receives its columns here but gets rows only when a file is read.
    ''' </summary>
    Private Sub csv_read_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'DataGridView DoubleBuffering プロパティ設定
        fncEnableDoubleBuffering(dataGridView1)
        fncEnableDoubleBuffering(dataGridView2)
        fncEnableDoubleBuffering(dataGridView3)


        '取り込むCSVファイルのカラムの型チェックの為
        _original_datatable = wTable.Clone

        ' Starting with no result means that closing the form before registering makes GetTable
        ' return Nothing.
        _return_Table = Nothing

        'Statusbar
        Statusbar_Update()

        '戻り値（SQL文）を表示
        Lblinfo.Text = _lblMsg

        If wTable IsNot Nothing _
       AndAlso wTable.Columns.Count() <> 0 Then

            '今渡ってきたフィールド名が、文字数が同じじゃない場合はエラー
            If field_names IsNot Nothing _
            AndAlso field_names.Count <> 0 Then
                ' Returning here skips building the lists and binding the grids, so the form stays
                ' open with empty, unconfigured grids.
                If wTable.Columns.Count() <> field_names.Count() Then
                    MessageBox.Show("テーブルのカラム数と、日本語カラム数が違います。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return
                End If
            End If

            If field_names Is Nothing _
            OrElse field_names.Count = 0 Then
                For Each col As DataColumn In wTable.Columns
                    _masterTable.Columns.Add(col.ColumnName, col.DataType)
                Next
            Else
                For Each col As DataColumn In wTable.Columns
                    ' field_names(i) names column i, and the type still comes from wTable. For
                    ' example, a wTable column 0 of type Int32 with field_names(0) = "番号" gives a
                    ' master column "番号" of type Int32.
                    _masterTable.Columns.Add(field_names(col.Ordinal), col.DataType)
                Next
            End If

        End If


        ' _list1 and _list2 share the same three columns, so their datatype values can be passed
        ' straight to dataTypeChk.
        For Each dtb As DataTable In {_list1, _list2}

            dtb.Columns.Add("ID", GetType(Long))
            dtb.Columns.Add("name", GetType(String))
            dtb.Columns.Add("datatype", GetType(String))

        Next

        _list3.Columns.Add("ID", GetType(Long))
        ' csvID holds the _list2 ID of the paired CSV column; DBNull marks an unpaired master
        ' column.
        _list3.Columns.Add("csvID", GetType(Long))
        _list3.Columns.Add("name1", GetType(String)) 'テーブル名
        _list3.Columns.Add("name2", GetType(String)) 'CSVの名称

        'リスト１に追加
        Dim data_row As DataRow
        For Each col As DataColumn In _masterTable.Columns
            data_row = _list1.NewRow
            ' The master ordinal is the key shared by _list3, _list1_bak and the result columns
            ' that bt_reg fills.
            data_row("ID") = col.Ordinal
            data_row("name") = col.ToString
            ' Type names such as Int32 or String, which dataTypeChk matches against the names that
            ' Data_Chk returns.
            data_row("datatype") = col.DataType.Name.ToString
            _list1.Rows.Add(data_row)
        Next

        'リスト２はCSVインポート時


        'リスト３に追加
        dataGridView2.Rows.Clear()
        For Each col As DataColumn In _masterTable.Columns
            data_row = _list3.NewRow
            data_row("ID") = col.Ordinal
            data_row("csvID") = DBNull.Value
            data_row("name1") = col.ToString
            data_row("name2") = DBNull.Value
            _list3.Rows.Add(data_row)
        Next


        'add 2017/04/26  登録ボタンを押した時に比較する為
        _list1_bak = _list1.Copy
        _list3_bak = _list3.Copy

        ' Sorting by ID makes rows re-added at the end of a table show in their original grid
        ' position.
        _list1_view = New DataView(_list1)
        _list2_view = New DataView(_list2)
        _list3_view = New DataView(_list3)

        'ソート
        _list1_view.Sort = "ID"
        _list2_view.Sort = "ID"
        _list3_view.Sort = "ID"

        dataGridView1.DataSource = _list1_view
        ' Grid column indices follow the DataTable column order: 0 = ID, 1 = name, 2 = datatype.
        dataGridView1.Columns(0).Width = 30
        dataGridView1.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dataGridView1.Columns(1).Width = 140
        dataGridView1.Columns(2).Width = 70
        dataGridView1.RowTemplate.Height = 23

        dataGridView2.DataSource = _list2_view
        dataGridView2.Columns(0).Width = 30
        dataGridView2.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dataGridView2.Columns(1).Width = 120
        dataGridView2.Columns(2).Width = 70
        dataGridView2.RowTemplate.Height = 23

        dataGridView3.DataSource = _list3_view
        dataGridView3.Columns(0).Width = 30
        dataGridView3.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ' Column 1 is csvID and is hidden, so the mapping grid shows ID, master name and CSV name.
        dataGridView3.Columns(1).Visible = False
        dataGridView3.Columns(2).Width = 140
        dataGridView3.Columns(3).Width = 120
        dataGridView3.RowTemplate.Height = 23


        'フォントを設定するダイアログで使用可能なフォント名のリストを取得する
        '(IEnumerable(Of FontFamily))
        Dim fonts As System.Drawing.Text.InstalledFontCollection _
            = New System.Drawing.Text.InstalledFontCollection

        Dim familyList As New List(Of String)

        ' Collects installed family names so the Contains checks below can pick a font that
        ' exists.
        For Each ff As FontFamily In fonts.Families
            familyList.Add(ff.Name)
        Next


        Dim fontName As Font
        ' Every candidate uses 9.75 pt regular. In the Else branch the 游ゴシック test runs last, so
        ' its assignment decides the font.
        If familyList.Contains("ＭＳ ゴシック") = True Then
            fontName = New Font("ＭＳ ゴシック", 9.75!, FontStyle.Regular)
        Else
            If familyList.Contains("メイリオ") = True Then
                fontName = New Font("メイリオ", 9.75!, FontStyle.Regular)
            End If

            If familyList.Contains("游ゴシック") = True Then
                fontName = New Font("游ゴシック", 9.75!, FontStyle.Regular)
            Else
                fontName = New Font("ＭＳ ゴシック", 9.75!, FontStyle.Regular)
            End If

        End If

        dataGridView1.DefaultCellStyle.Font = fontName
        dataGridView2.DefaultCellStyle.Font = fontName
        dataGridView3.DefaultCellStyle.Font = fontName

        ' Not disposed: Mono draws the grids with this font itself, and a disposed one fails to draw.

        'VB.NET グリッドビュートップ行
        'https://www.dbonline.jp/vb/vbnet/index7.html
        '先頭行を選択する　add 2017/11
        If dataGridView1.Rows.Count > 0 Then
            ' Gives each grid a current row at start, so a row is focused before the user clicks.
            dataGridView1.CurrentCell = dataGridView1.Rows(0).Cells(0)
        End If
        If dataGridView3.Rows.Count > 0 Then
            dataGridView3.CurrentCell = dataGridView3.Rows(0).Cells(0)
        End If

    End Sub

    ''' <summary>
    ''' Copies the delimiter and header menu checks into the status bar. If neither delimiter item
    ''' is checked, label 2 keeps its old text.
    ''' </summary>
    Private Sub Statusbar_Update()

        If カンマ区切りToolStripMenuItem.Checked = True Then
            toolStripStatusLabel2.Text = "カンマ区切り"
        End If

        If タブ区切りToolStripMenuItem.Checked = True Then
            toolStripStatusLabel2.Text = "タブ区切り"
        End If

        If フィールド名toolStripMenuItem.Checked = True Then
            toolStripStatusLabel3.Text = "１行目は、列名として処理する。"
        Else
            toolStripStatusLabel3.Text = "すべての行をデータとして処理する。"
        End If

    End Sub

    ''' <summary>
    ''' Shared by the open button and the menu item. It resets the lists to their snapshots, reads
    ''' the chosen file, selects the first CSV row and reports the counts.
    ''' </summary>
    Private Sub button1_Click(sender As Object, e As EventArgs) Handles button1.Click, ファイルを開くOToolStripMenuItem.Click
        'VB.NET TextFieldParser のサンプル
        'https://www.dbonline.jp/vb/vbnet/index9.html

        'add 2017/02/13
        '処理件数
        Dim safe_count As Integer = 0
        '処理件数 エラー数
        Dim err_count As Integer = 0

        Dim ofd As New OpenFileDialog
        ofd.FileName = "*.csv"
        ofd.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        ofd.Filter = "テキストファイル(*.csv;*.txt)| *.csv; *.txt|すべてのファイル(*.*)|*.*"
        ofd.FilterIndex = 1
        ofd.Title = "CSVファイルを選択してください。"

        If ofd.ShowDialog() = DialogResult.OK Then

            'mod 2019/06/11 2回目以降の場合　_list1を初期化し、_list2を追加（ID, nameのみ）
            If _list1_bak.Rows.Count() = 0 Then

                Return

            Else
                ' The copy discards pairings made for a previous file, and the new view is needed
                ' because the old one still points at the replaced table.
                _list1 = _list1_bak.Copy

                _list1_view = New DataView(_list1)

                _list1_view.Sort = "ID"

                dataGridView1.DataSource = _list1_view

            End If

            'mod 2019/08/08 _list3_bak.Rows.Count = 0 => 1 -> 0
            'add 2017/05/15
            If _list3_bak.Rows.Count() <> 0 Then

                ' Same reset for the mapping list: every master column goes back to unpaired.
                _list3 = _list3_bak.Copy

                _list3_view = New DataView(_list3)

                _list3_view.Sort = "ID"

                dataGridView3.DataSource = _list3_view

            End If

            tbcsvfilename.Text = ofd.FileName

            'mod 2019/10/28 TextFieldParser 開始行(引数が１行目の場合)から読む部分は削除 
            'mod 2017/07/09 Statusbar update、リストビューをnew -> リストビューを追加、
            'mod 2017/02/13
            TextFieldParser_ver(safe_count, err_count)

            '先頭行を選択する　add 2017/11/07
            If dataGridView2.Rows.Count > 0 Then
                dataGridView2.CurrentCell = dataGridView2.Rows(0).Cells(0)
            End If

            'add 2019/11/20
            Syori_Kekka_Update(safe_count, err_count)

        End If

    End Sub

    'add 2019/11/20
    Private Sub Syori_Kekka_Update( _
                                    safe_count As Integer, _
                                    err_count As Integer _
                                    )

        ' Shows the total and the rejected count. For example, safe 10 and err 2 give 処理件数:12 and
        ' エラー：2 together with the partial-mismatch message below.
        toolStripStatusLabel5.Text = "処理件数:" & (safe_count + err_count).ToString & "　エラー：" & _
        err_count.ToString

        ' safe 0 with err 0 covers an empty file, or a file holding only the header line when the
        ' header option is on.
        If safe_count = 0 Then
            If err_count > 0 Then

                MessageBox.Show("CSVの見出し列数とデータの列数が一致していない為" & vbCrLf & _
                                "CSVを読込む事ができません。", "情報", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Else

                MessageBox.Show("CSVファイルにレコードがありません。", "情報", _
                MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If

        End If

        If safe_count > 0 _
        AndAlso err_count > 0 Then


            MessageBox.Show("一部にCSVの見出し列数とデータの列数が一致していないデータがある為" & vbCrLf & _
                            "CSVを読込む事ができません。", "情報", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

    End Sub


    ''' <summary>
    ''' Parses tbcsvfilename.Text as Shift_JIS into _csvReadDataTable and builds _list2 from the
    ''' first record. It returns through the ByRef counts how many records were stored or rejected
    ''' for a wrong field count. After reading, it infers each column's type and writes it into
    ''' _list2 and _list2_bak.
    ''' </summary>
    Private Sub TextFieldParser_ver( _
                                    ByRef safe_count As Integer, _
                                    ByRef err_count As Integer _
                                    )

        safe_count = 0
        err_count = 0
        ' Holds the parser's LineNumber taken just before ReadFields, so the first record gives 1.
        Dim line As Double = 0

        '元の列名とは異なる被らない名前を付ける
        _csvReadDataTable = New DataTable
        ' A fresh table for each read means columns from a previous file never carry over;
        ' list2_update adds the columns.
        Using parser As New Microsoft.VisualBasic.FileIO.TextFieldParser( _
            tbcsvfilename.Text, _
            System.Text.Encoding.GetEncoding("Shift_JIS"))

            parser.TextFieldType = FileIO.FieldType.Delimited
            ' The two menu handlers keep these items opposite after any click, so one delimiter is
            ' normally set.
            If カンマ区切りToolStripMenuItem.Checked = True _
            Then
                parser.SetDelimiters(",")
            End If
            If タブ区切りToolStripMenuItem.Checked = True _
            Then
                parser.SetDelimiters(vbTab)
            End If
            'コンマをfieldに含む場合で、かつcontains comma を""で囲っている場合
            parser.HasFieldsEnclosedInQuotes = True
            ' Fields are kept verbatim, including surrounding spaces, and that is the text
            ' Data_Chk later tests.
            parser.TrimWhiteSpace = False

            Dim currentRow As String()
            Try
                While Not parser.EndOfData
                    'add 2017/02/13,
                    line = parser.LineNumber

                    currentRow = parser.ReadFields

                    'add 2017/07/09
                    'mod 2019/10/28 
                    If フィールド名toolStripMenuItem.Checked = True Then

                        ' With the header option on, the first record only defines the columns and
                        ' is not counted.
                        If line = 1 Then

                            'リスト２にＣＳＶの列を追加し、分からない型は、データ内容から判断し DateTimeでない場合は 型名は "00000"を返す
                            list2_update(currentRow)

                        Else

                            Dim row As DataRow = _csvReadDataTable.NewRow

                            'add 2017/02/13
                            'カラム数とデータの数が異なっていた場合は一覧に入れない。
                            If _csvReadDataTable.Columns.Count() = currentRow.Length Then
                                safe_count += 1
                                ' ItemArray assigns the fields by position into the String
                                ' columns.
                                row.ItemArray = currentRow
                                _csvReadDataTable.Rows.Add(row)
                            Else
                                '処理件数 エラー数
                                err_count += 1
                            End If

                        End If
                    Else

                        ' Without a header, the first record both defines the column count and is
                        ' stored as data by the code below.
                        If line = 1 Then
                            'リスト２にＣＳＶの列を追加し、分からない型は、データ内容から判断し DateTimeでない場合は 型名は "00000"を返す
                            list2_update(currentRow)
                        End If

                        Dim row As DataRow = _csvReadDataTable.NewRow

                        'add 2017/02/13
                        'カラム数とデータの数が異なっていた場合は一覧に入れない。
                        If _csvReadDataTable.Columns.Count() = currentRow.Length Then
                            safe_count += 1
                            row.ItemArray = currentRow
                            _csvReadDataTable.Rows.Add(row)
                        Else
                            '処理件数 エラー数
                            err_count += 1
                        End If

                    End If

                End While

            Catch ex As Exception
                ' Any exception during reading, including one raised from list2_update, lands
                ' here. Everything read so far is cleared and the method returns before type
                ' inference, while the counts keep the values they had reached.
                MessageBox.Show(ex.Message _
                                & vbCr & _
                                "Error at line {" & parser.LineNumber.ToString() & "}: {" & parser.ErrorLine.ToString() & "}", _
                                "エラー", _
                                MessageBoxButtons.OK, _
                                MessageBoxIcon.Error)

                'add 2017/02/02
                _csvReadDataTable.Rows.Clear()

                _list2.Rows.Clear()
                _list2_bak.Rows.Clear()

                _csvReadDataTable.AcceptChanges()
                _list2.AcceptChanges()
                _list2_bak.AcceptChanges()

                '作成途中のリストを破棄
                Return
            End Try

            '変更を取り込み保存する
            _csvReadDataTable.AcceptChanges()

            'データ型を設定する
            'add 2017/02/01
            csv_data_type.Clear()

            ' One Data_Chk call per CSV column over all its stored values in row order, so
            ' csv_data_type(i) is the type of column i.
            Dim ITEMList As New List(Of String)

            For Each col As DataColumn In _csvReadDataTable.Columns
                For Each row As DataRow In _csvReadDataTable.Rows
                    ITEMList.Add(row(col.ColumnName).ToString)
                Next
                'mod 2017/02/06 行方向の逐次確認
                'mod 2017/11/01
                csv_data_type.Add(Data_Chk(ITEMList.ToArray()))

                ITEMList.Clear()

            Next

            Dim idx As Integer = 0

            For Each row As DataRow In _list2.Rows

                ' _list2 IDs are CSV column ordinals, so the ID indexes csv_data_type directly;
                ' the idx increment below is overwritten on the next pass.
                idx = Integer.Parse(row("ID").ToString)

                row("datatype") = csv_data_type(idx)

                idx += 1
            Next

            ' The snapshot is taken only after types are set, so rows restored from it carry their
            ' types.
            _list2_bak = _list2.Copy

        End Using

    End Sub

    ''' <summary>
    ''' Replaces _list2's rows with one row per field of the first record and adds the matching
    ''' columns to _csvReadDataTable. Both follow field order, so _list2 ID i is column i of the CSV
    ''' table.
    ''' </summary>
    Private Sub list2_update(ByVal data As String())

        If _list2.Rows.Count() = 0 Then
        Else
            _list2.Rows.Clear()
            _list2.AcceptChanges()
        End If

        If フィールド名toolStripMenuItem.Checked = True Then

            Dim idx As Integer = 0

            For Each val As String In data

                ' Header values become the column names; a repeated name makes Columns.Add throw,
                ' which ends the read in TextFieldParser_ver's Catch.
                _csvReadDataTable.Columns.Add(val)

                Dim row As DataRow = _list2.NewRow

                row.Item("ID") = idx
                row.Item("name") = val.ToString
                ' The type is filled in by TextFieldParser_ver once all rows are read.
                row.Item("datatype") = DBNull.Value
                _list2.Rows.Add(row)

                idx += 1
            Next

        Else

            For idx As Integer = 0 To data.Length - 1

                ' For example, three fields give columns "Col 0" to "Col 2" and list names 列名:0 to
                ' 列名:2.
                _csvReadDataTable.Columns.Add("Col " & idx.ToString)

                Dim row As DataRow = _list2.NewRow

                row.Item("ID") = idx
                row.Item("name") = "列名:" & idx.ToString
                row.Item("datatype") = DBNull.Value
                _list2.Rows.Add(row)

            Next

        End If

        _csvReadDataTable.AcceptChanges()

        ' Rebinds the same view: _list2 was cleared in place, so the view created in Load still
        ' matches it.
        dataGridView2.DataSource = _list2_view

    End Sub

    ''' <summary>
    ''' Returns the first type that every non-empty value parses as, testing Int32, DateTime,
    ''' Boolean and Double in that order, with String as the fallback. Empty strings never rule a
    ''' type out. For example, {"true", "", "false"} fails Int32 and DateTime on "true" and returns
    ''' Boolean. A column with no rows at all returns String.
    ''' </summary>
    Private Function Data_Chk(ByVal data As String()) As String

        Dim dataType As String = Nothing

        '全部空の場合 DBNULLを含んでいる場合は、次回処理へ
        For Each s As String In data
            ' A column made only of empty strings is reported as Int32, which dataTypeChk accepts
            ' for Int32, Int64 and String master columns.
            If s = "" Then
                dataType = "Int32"
            Else
                dataType = Nothing
                Exit For
            End If
        Next

        If dataType IsNot Nothing Then
            Return dataType
        End If

        'INT32用
        For Each s As String In data
            ' Each later loop starts with dataType Nothing, since any other value has already been
            ' returned. The first non-empty value that fails to parse ends the loop with Nothing.
            Dim iVal As Integer = Nothing

            If Integer.TryParse(s, iVal) Then

                dataType = "Int32"

            Else

                If s <> "" Then

                    dataType = Nothing

                    Exit For

                End If

            End If

        Next

        If dataType IsNot Nothing Then
            Return dataType
        End If

        'DateTime用
        For Each s As String In data

            Dim dateTime_Val As Date = Nothing

            ' Date.TryParse uses the current culture's date formats.
            If Date.TryParse(s, dateTime_Val) = True Then
                dataType = "DateTime"
            Else
                If s <> "" Then

                    dataType = Nothing

                    Exit For

                End If

            End If

        Next

        If dataType IsNot Nothing Then
            Return dataType
        End If

        'Boolean用
        For Each s As String In data

            Dim bool_Val As Boolean = Nothing

            If Boolean.TryParse(s, bool_Val) = True Then
                dataType = "Boolean"
            Else
                If s <> "" Then

                    dataType = Nothing

                    Exit For

                End If
            End If

        Next

        If dataType IsNot Nothing Then
            Return dataType
        End If


        'add 2017/11/02
        '小数点の判断を先に行う。
        'Double用
        For Each s In data

            ' Double is tested only after Int32, so a column of whole numbers is reported as Int32
            ' and never as Double.
            Dim db_Val As Double = Nothing


            If Double.TryParse(s, db_Val) = True Then

                dataType = "Double"

            Else
                If s <> "" Then

                    dataType = Nothing

                    Exit For

                End If

            End If

        Next

        If dataType IsNot Nothing Then
            Return dataType
        End If

        '検索がなかったケース
        If dataType IsNot Nothing Then
            Return dataType
        Else

            ' Anything else, such as a column mixing numbers and text, becomes String, and
            ' dataTypeChk accepts that only for a String master column.
            dataType = "String"

            Return dataType

        End If

    End Function

    ''' <summary>
    ''' Pairs the selected master column with the selected CSV column. It checks type compatibility,
    ''' writes csvID and name2 into _list3, and removes both columns from the unpaired lists.
    ''' </summary>
    Private Sub btadd_Click(sender As Object, e As EventArgs) Handles btadd.Click
        '削除したのもの＋追加したいもの
        '1.選択された行の_list2_bakの内よくわかるユニークなものを取得する。（DataRow）
        '2._listt3のリストに登録した_list2_bakの行が存在しない場合は、そのまま追加する。
        '3._list3のリストに添字とcsvIDが同じものがあったら更新する。
        '4._list1を「ID」で取得し、そのレコードを破棄し、_list2の「ID」そのものを破棄する。

        'add 2019/10/21

        Dim idx As Integer
        If dataGridView1.SelectedRows.Count() > 0 _
        And dataGridView2.SelectedRows.Count() > 0 Then

            ' Only the first selected row of each grid is used.
            Dim left_id As Integer = Integer.Parse(dataGridView1.SelectedRows.Item(0).Cells("ID").Value.ToString)
            Dim right_id As Integer = Integer.Parse(dataGridView2.SelectedRows.Item(0).Cells("ID").Value.ToString)

            Dim leftRow As DataRow() = _list1.Select("ID = " & CStr(left_id))
            Dim rightRow As DataRow() = _list2.Select("ID = " & CStr(right_id))

            'add 2020/06/19
            'マスターテーブルと、手元のＣＳＶのデータ型が異なる場合は、登録出来ない様にする。
            If dataGridView3.Rows.Count() > 0 Then
                ' Moves the mapping grid to row left_id, which relies on _list3 rows staying in ID
                ' order.
                dataGridView3.CurrentCell = dataGridView3.Rows.Item(left_id).Cells(0)

            End If

            ' For example, a master Int64 column with a CSV Int32 column passes, while a master
            ' Double column with a CSV Int32 column is refused.
            If dataTypeChk(leftRow(0)("datatype").ToString, rightRow(0)("datatype").ToString) = False Then
                MessageBox.Show("データ型が異なるため設定できません。", "情報", MessageBoxButtons.OK, MessageBoxIcon.Information)

                Return
            End If

            ' Row position left_id is this master column's row because _list3 is filled and
            ' restored in ordinal order.
            _list3.Rows(left_id)("csvID") = rightRow(0)("ID")
            _list3.Rows(left_id)("name2") = rightRow(0)("name")

            Dim dataRows1() As DataRow = _list1.Select("ID = " & left_id.ToString)
            ' Checking RowState skips a row already marked deleted; AcceptChanges below then
            ' removes the deleted rows physically.
            If dataRows1(0).RowState <> DataRowState.Deleted Then
                dataRows1(0).Delete()
            End If

            idx = Integer.Parse(dataGridView2.SelectedRows.Item(0).Cells("ID").Value.ToString)

            Dim dataRows2() As DataRow = _list2.Select("ID = " & idx.ToString)
            If dataRows2(0).RowState <> DataRowState.Deleted Then
                dataRows2(0).Delete()
            End If

            ' Committing makes the deletions final, so Select and the views no longer see those
            ' rows, and later restores can add rows with the same ID.
            _list1.AcceptChanges()
            _list2.AcceptChanges()
            _list3.AcceptChanges()

        End If

    End Sub

    'add 2019/10/24
    Private Sub btdelete_Click(sender As Object, e As EventArgs) Handles btdelete.Click

        '片方取り消し、片方取り消し
        If dataGridView3.SelectedRows.Count() = 0 Then Return

        Dim idx As Integer

        ' Every selected ID is checked first, so a non-numeric cell stops the handler before any
        ' list changes.
        For Each grid_row As DataGridViewRow In dataGridView3.SelectedRows

            idx = 0
            If Integer.TryParse(grid_row.Cells("ID").Value.ToString, idx) = False Then
                Return
            End If

        Next

        ' For each selected mapping row, puts its master column back into _list1 if it is missing
        ' and its CSV column back into _list2 if it was paired, then clears the pairing. An
        ' unpaired row is only reset.
        For Each row As DataGridViewRow In Me.dataGridView3.SelectedRows

            Dim listId As Integer = _
                                    Integer.Parse(row.Cells("ID").Value.ToString)

            Dim _list3_Rows() As DataRow = _list3.Select("ID = " & listId)

            Dim out_stdColsRows() As DataRow = _list1.Select("ID = " & _list3_Rows(0)("ID"))
            ' The master row is missing only when it was paired; it is rebuilt from _list1_bak,
            ' which still holds its original name and type.
            If out_stdColsRows.Count() = 0 Then
                'add 2017/06/13 _list1_bakにもともとのデータがある。
                Dim out_bakCsvDataRows() As DataRow = _list1_bak.Select("ID = " & _list3_Rows(0)("ID"))
                'add 2017/06/05 1.
                Dim bak_stdColsRows = _list1.NewRow
                bak_stdColsRows("ID") = out_bakCsvDataRows(0)("ID")
                'mod 2017/04/26 _list3_Rows(0)("name") ->  _list3_Rows(0)("name1")
                bak_stdColsRows("name") = out_bakCsvDataRows(0)("name")
                bak_stdColsRows("datatype") = out_bakCsvDataRows(0)("datatype")
                _list1.Rows.Add(bak_stdColsRows)

            End If

            'add 2019/10/24
            If _list3_Rows(0)("csvID") IsNot DBNull.Value Then

                ' _list2_bak holds the current file's CSV columns with their inferred types, keyed
                ' by the same ID that csvID stores.
                Dim out_bakCsvDataRows() As DataRow = _list2_bak.Select("ID = " & _list3_Rows(0)("csvID"))

                Dim bak_csvcolsRows As DataRow = _list2.NewRow

                bak_csvcolsRows("ID") = out_bakCsvDataRows(0)("ID")
                bak_csvcolsRows("name") = out_bakCsvDataRows(0)("name")
                bak_csvcolsRows("datatype") = out_bakCsvDataRows(0)("datatype")
                _list2.Rows.Add(bak_csvcolsRows)

            End If

            ' name1 is restored from the snapshot, so the mapping row shows the name it had at
            ' Load.
            Dim stdRows = _list3_bak.Select("ID = " & _list3_Rows(0)("ID"))
            Dim _list3_DataRows() As DataRow = _list3.Select("ID = " & listId.ToString)

            _list3_DataRows(0)("csvID") = DBNull.Value
            'mod 2017/04/26 stdRows(0)("name") -> stdRows(0)("name1")
            _list3_DataRows(0)("name1") = stdRows(0)("name1")
            _list3_DataRows(0)("name2") = DBNull.Value

        Next

        'add 2019/10/06 バグ
        _list1.AcceptChanges()
        ' Commits the re-added rows and the edits together, so the grids show the restored state.
        _list2.AcceptChanges()
        _list3.AcceptChanges()

    End Sub


    ''' <summary>
    ''' Pairs master and CSV columns automatically by name. For each unpaired master row, the first
    ''' CSV row with an equal name wins, and the pair is written only if dataTypeChk allows it.
    ''' Either way, that master row is not tried against later CSV rows.
    ''' </summary>
    Private Sub btAddAll_Click(sender As Object, e As EventArgs) Handles btAddAll.Click

        'csv読込リストを取り込む前のマスターテーブルのリストを保存している、_list3_bakに「列名」が含まれていない物を確認し_list3_bakに加える。
        '_list3_bakの作成毎に、全てのデータを取り、元々対応されていた場合は復元する。

        'list1,2は一対一でないといけないので１行目のレコードを確認し、名前が一致している物を取り込む。
        '2行目は１行目がなくならない限りは取り込まない

        'list1で処理しているrowに対し、list2,3に一致するものがある物 を抽出し作成した_list3に反復

        For Each l1row As DataRow In _list1.Rows
            For Each l2row As DataRow In _list2.Rows
                Dim provider As New Globalization.CultureInfo("ja-JP")
                ' Names are compared under ja-JP ignoring case, hiragana/katakana and full/half
                ' width, after _tempAddComment is removed from the master name. For example, a
                ' master "Code（照合項目）" matches a CSV header "ＣＯＤＥ".
                If String.Compare(l1row("name").ToString.Replace(_tempAddComment, ""), l2row("name").ToString, provider, _
                                  Globalization.CompareOptions.IgnoreCase Or _
                                  Globalization.CompareOptions.IgnoreKanaType Or _
                                  Globalization.CompareOptions.IgnoreWidth) = 0 Then
                    '名前の違うレコードが同じＩＤを持っている可能性がある
                    For Each l3row As DataRow In _list3.Rows
                        ' IDs are compared as text; _list3 has one row per ID, so the first match
                        ' is the only one.
                        If l3row("ID").ToString = l1row("ID").ToString Then
                            'データ型チェックの上、問題がない場合
                            If Not dataTypeChk(l1row("datatype").ToString, l2row("datatype").ToString) Then
                                Exit For
                            End If

                            l3row("csvID") = l2row("ID")
                            l3row("name2") = l2row("name")
                            Exit For
                        End If
                    Next
                    Exit For 'ID - csvIDは常に１対１でないといけない。
                End If
            Next
        Next

        'ADD BTADDの流儀で名前の対応が取れた物を削除する。

        If _list3.Select("Not csvID Is Null").Count() Then

            For Each dataRow As DataRow In _list3.Select("Not csvID Is Null")

                ' AcceptChanges before each scan removes the rows deleted in the previous pass, so
                ' the loops never read the fields of a deleted row, which would throw.
                _list1.AcceptChanges()
                For Each list1Row As DataRow In _list1.Rows
                    If list1Row("ID").ToString = dataRow("ID").ToString AndAlso _
                        Not list1Row.RowState = DataRowState.Deleted Then
                        list1Row.Delete()
                        Exit For
                    End If
                Next

                _list2.AcceptChanges()
                For Each list2Row As DataRow In _list2.Rows
                    ' CSV rows are matched by csvID, the _list2 ID stored in the mapping row.
                    If list2Row("ID").ToString = dataRow("csvID").ToString AndAlso _
                        Not list2Row.RowState = DataRowState.Deleted Then
                        list2Row.Delete()
                        Exit For
                    End If
                Next
            Next

            If dataGridView3.Rows.Count() > 0 Then
                dataGridView3.CurrentCell = dataGridView3.Rows.Item(0).Cells(0)
            End If

            _list1.AcceptChanges()
            _list2.AcceptChanges()
            _list3.AcceptChanges()

        End If

        '_listが一致している物に関してlist1,2側を取り除いている
    End Sub


    ''' <summary>
    ''' Undoes every pairing. For each paired mapping row, it re-adds the master row from _list1_bak
    ''' and the CSV row from _list2_bak, then resets the mapping row. It relies on paired columns
    ''' being absent from _list1 and _list2, which is how the add handlers leave them.
    ''' </summary>
    Private Sub btalldelete_Click(sender As Object, e As EventArgs) Handles btalldelete.Click
        '取消じゃないパターン（反復版）
        '1.表裏一体の物をまず消す。
        If Linke_table_chk(_list3) Then

            For Each str3Row As DataRow In _list3.Select("Not csvID Is Null")

                Dim out_bakCsvDataRows() As DataRow = _list1_bak.Select("ID = " & str3Row("ID"))
                'list1復活
                Dim _list1Row = _list1.NewRow
                _list1Row("ID") = out_bakCsvDataRows(0)("ID")
                _list1Row("name") = out_bakCsvDataRows(0)("name")
                _list1Row("datatype") = out_bakCsvDataRows(0)("datatype")
                _list1.Rows.Add(_list1Row)
                'list2復活

                Dim out_bakCsvcolsRows() As DataRow = _list2_bak.Select("ID = " & str3Row("csvID"))
                Dim _list2Row = _list2.NewRow
                _list2Row("ID") = out_bakCsvcolsRows(0)("ID")
                _list2Row("name") = out_bakCsvcolsRows(0)("name")
                _list2Row("datatype") = out_bakCsvcolsRows(0)("datatype")
                _list2.Rows.Add(_list2Row)

                'list3復旧
                Dim _list3stdRows = _list3_bak.Select("ID = " & str3Row("ID"))
                str3Row("csvID") = DBNull.Value
                'mod 2017/04/26 _list3stdRows(0)("name") -> _list3stdRows(0)("name1")
                str3Row("name1") = _list3stdRows(0)("name1")
                str3Row("name2") = DBNull.Value
            Next

            _list1.AcceptChanges()
            _list2.AcceptChanges()
            _list3.AcceptChanges()

        End If

    End Sub

    ''' <summary>
    ''' True when at least one mapping row has a csvID, that is, when at least one pairing exists.
    ''' </summary>
    Private Function Linke_table_chk(dataTable As DataTable) As Boolean
        Return If(dataTable.Select("not csvID Is NULL").Count > 0, True, False)
    End Function

    ''' <summary>
    ''' Decides whether a CSV column of type sdataType may feed a master column of type mdataType. A
    ''' String master takes anything, Int32 and Int64 masters take only Int32, Double, DateTime and
    ''' Boolean need an exact match, and any other master type is refused.
    ''' </summary>
    Private Function dataTypeChk(mdataType As String, sdataType As String) As Boolean

        'add 2019/10/30
        Select Case mdataType
            Case "String"
                'mod 2017/11/01
                Return True
            Case "Int32", "Int64"
                'mod 2017/11/01
                If sdataType = "Int32" Then
                    Return True
                Else
                    Return False
                End If
            Case "Double"
                If sdataType = "Double" Then
                    Return True
                Else
                    Return False
                End If
            Case "DateTime"
                If sdataType = "DateTime" Then
                    Return True
                Else
                    Return False
                End If
            Case "Boolean"
                If sdataType = "Boolean" Then
                    Return True
                Else
                    Return False
                End If
            Case Else
                Return False
        End Select

    End Function

    Private Sub toolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles toolStripMenuItem1.Click
        ' Closing here leaves _return_Table as it is.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Toggling the header option changes how the first record is treated, so the lists are reset
    ''' to the snapshots and the CSV column list is emptied. The file must be read again to refill
    ''' _list2, and _csvReadDataTable keeps the previous read until then.
    ''' </summary>
    Private Sub フィールド名toolStripMenuItem_Click(sender As Object, e As EventArgs) Handles フィールド名toolStripMenuItem.Click
        Dim t As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        t.Checked = Not t.Checked

        Statusbar_Update()

        If _list1_bak.Rows.Count() = 0 Then
        Else
            _list1 = _list1_bak.Copy

            _list1_view = New DataView(_list1)

            _list1_view.Sort = "ID"

            dataGridView1.DataSource = _list1_view
        End If

        'mod 2019/08/08 _list3_bak.Rows.Count = 0 => 1 -> 0
        'add 2017/05/15
        If _list3_bak.Rows.Count() <> 0 Then

            _list3 = _list3_bak.Copy

            _list3_view = New DataView(_list3)

            _list3_view.Sort = "ID"

            dataGridView3.DataSource = _list3_view

        End If

        If _list2.Rows.Count() = 0 Then
        Else
            _list2.Rows.Clear()
            _list2.AcceptChanges()
        End If

    End Sub

    Private Sub カンマ区切りToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles カンマ区切りToolStripMenuItem.Click

        カンマ区切りToolStripMenuItem.Checked = Not カンマ区切りToolStripMenuItem.Checked

        ' Keeps exactly one delimiter checked: unchecking comma checks tab. The file is not
        ' re-read, so the change applies to the next read.
        If カンマ区切りToolStripMenuItem.Checked = True Then
            タブ区切りToolStripMenuItem.Checked = False
        Else
            タブ区切りToolStripMenuItem.Checked = True
        End If

        Statusbar_Update()

    End Sub

    Private Sub タブ区切りToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles タブ区切りToolStripMenuItem.Click

        タブ区切りToolStripMenuItem.Checked = Not タブ区切りToolStripMenuItem.Checked

        ' Mirror of the comma handler: unchecking tab checks comma.
        If タブ区切りToolStripMenuItem.Checked = True Then
            カンマ区切りToolStripMenuItem.Checked = False
        Else
            カンマ区切りToolStripMenuItem.Checked = True
        End If

        Statusbar_Update()

    End Sub

    ''' <summary>
    ''' Starts the dialog from grid 1's current font, caps the size at 12 pt, and applies the chosen
    ''' font to all three grids.
    ''' </summary>
    Private Sub フォント設定ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles フォント設定ToolStripMenuItem.Click

        '現在のフォントの情報からフォントファミリ名、サイズ、スタイルを取得する
        Dim familyName As String = dataGridView1.DefaultCellStyle.Font.Name
        Dim emSize As Single = dataGridView1.DefaultCellStyle.Font.Size
        Dim fntStyle As FontStyle = dataGridView1.DefaultCellStyle.Font.Style

        Dim dlg As New FontDialog

        '縦書きフォントは表示しない
        dlg.AllowVerticalFonts = False

        dlg.AllowVectorFonts = False
        '最大フォントサイズを指定する (初期値は0で無制限)
        dlg.MaxSize = 12

        '初期のフォント関連プロパティ項目設定
        dlg.Font = New Font(familyName, emSize, fntStyle)

        'フォントを選ぶダイアログボックスを表示する
        If dlg.ShowDialog() = DialogResult.OK Then

            dataGridView1.DefaultCellStyle.Font = dlg.Font
            dataGridView2.DefaultCellStyle.Font = dlg.Font
            dataGridView3.DefaultCellStyle.Font = dlg.Font

        End If

        dlg.Dispose()


    End Sub

    Private Sub btClose_Click(sender As Object, e As EventArgs) Handles btClose.Click
        ' Clearing the result makes GetTable return Nothing after this close.
        _return_Table = Nothing
        Me.Close()
    End Sub

    ''' <summary>
    ''' Meant to be called after the form closes; it returns Nothing unless bt_reg kept a result
    ''' with rows.
    ''' </summary>
    Public Function GetTable() As DataTable

        Return data_copy()

    End Function

    ''' <summary>
    ''' Copies the result rows into the wTable clone by column position. This works because
    ''' _masterTable, and so _return_Table, has wTable's columns in the same order, with only the
    ''' names differing. Each call appends the rows again to the same _original_datatable.
    ''' </summary>
    Private Function data_copy() As DataTable

        'add 2017/02/06
        If _return_Table Is Nothing OrElse _
                _return_Table.Rows.Count = 0 Then

            Return Nothing

        Else

            'カラムごとにコピー
            For Each dataRow As DataRow In _return_Table.Rows
                Dim copyRow As DataRow = _original_datatable.NewRow
                For i As Integer = 0 To _return_Table.Columns.Count - 1
                    copyRow(i) = dataRow(i)
                Next
                _original_datatable.Rows.Add(copyRow)
            Next

        End If

        Return _original_datatable

    End Function

    'add 2019/09/11
    Public Function GetImportColsNameList() As List(Of String)

        ' Returns the field's own list instance, which the next bt_reg run clears and refills.
        Return _importColsNameList

    End Function

    Private Sub dataGridView3_KeyDown(sender As Object, e As KeyEventArgs) Handles dataGridView3.KeyDown
        ' The Delete key undoes the selected pairings, just like the delete button.
        If e.KeyCode = Keys.Delete Then
            btdelete_Click(Me, Nothing)
        End If
    End Sub

    Private Sub csv_read_DragEnter(sender As Object, e As DragEventArgs) Handles Me.DragEnter
        ' Accepts only file drops; anything else shows the no-drop cursor.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub csv_read_DragDrop(sender As Object, e As DragEventArgs) Handles Me.DragDrop
        Dim safe_count As Integer = 0
        Dim err_count As Integer = 0
        ' Only the first dropped path is used. It is accepted when it contains ".csv" or ".txt"
        ' anywhere, and the text box shows it even when it is not accepted. Unlike button1_Click,
        ' an empty _list1_bak does not stop the read.
        Dim file As String() = DirectCast(e.Data.GetData(DataFormats.FileDrop, False), String())

        tbcsvfilename.Text = file(0)

        If (file(0).Contains(".csv")) OrElse file(0).Contains(".txt") Then

            If _list1_bak.Rows.Count() = 0 Then
            Else
                _list1 = _list1_bak.Copy
                _list1_view = New DataView(_list1)
                _list1_view.Sort = "ID"
                dataGridView1.DataSource = _list1_view
            End If

            If _list3_bak.Rows.Count() <> 0 Then

                _list3 = _list3_bak.Copy

                _list3_view = New DataView(_list3)

                _list3_view.Sort = "ID"

                dataGridView3.DataSource = _list3_view

            End If

            TextFieldParser_ver(safe_count, err_count)

            '先頭行を選択する　add 2017/11/07
            If dataGridView2.Rows.Count > 0 Then
                dataGridView2.CurrentCell = dataGridView2.Rows(0).Cells(0)
            End If

            Syori_Kekka_Update(safe_count, err_count)

        End If
    End Sub


    Private Sub btcsvfile_Click(sender As Object, e As EventArgs) Handles btcsvfile.Click
        'Csv_datagrid を起動し、CSVの内容を見る

        If _csvReadDataTable Is Nothing _
        OrElse _csvReadDataTable.Rows.Count() = 0 Then

        Else
            'Csv_dataview.csv_viewの呼び出し
            Dim form As New csv_dataview()

            ' Shows the raw CSV rows with Call_Flag 1, and only when there are stored rows.
            form.wTable = _csvReadDataTable
            'call_flg
            form.Call_Flag = 1

            form.ShowDialog()

            form.Dispose()

        End If

    End Sub

    ''' <summary>
    ''' Builds the result table: one row per stored CSV row in _masterTable's schema, with each
    ''' paired master column filled from its CSV column. Nothing happens unless at least one pairing
    ''' exists.
    ''' </summary>
    Private Sub bt_reg_Click(sender As Object, e As EventArgs) Handles bt_reg.Click
        '対応表から開く
        'REGする為のDataTableを作成しこれをCSV_datagrid に送る
        'さっき作ったコメント付きのカラムを探す
        ' (_list3r Selct("csvID is not NULL")に該当するユニークな物をDatatableのカラムに）追加

        Dim setcolTable As New DataTable
        Dim originalCsvDataTable As New DataTable
        Dim renkeiTable As New DataTable

        If Linke_table_chk(_list3) Then
            '連携させてるcsvの読込テーブルがある……

            renkeiTable = _list3.Copy

            originalCsvDataTable = _csvReadDataTable.Copy
            setcolTable = _masterTable.Copy

            '_list3 である条件下に持っているレコードに対しフィールドcsvIDのデータを取得、
            'csvID の中身と一致するIDを_list2からとらなければならない。
            'かつLIST2ー＞配列(名前を取得できればよい）
            'csv列ヘッダーと適応する日付からList3のstdNameカラムにマッチしうる書き込む
            ' 　　　　　　〃　　　　　csvIDカラムにマッチしうるデータを取得（　csv列ヘッダーの列番号→データ）

            Dim _stdtableRow As DataRow

            For Each originalRow As DataRow In originalCsvDataTable.Rows
                ' Master columns with no pairing are left unset in the new row.
                _stdtableRow = setcolTable.NewRow

                'renkei タブルのレコードを回す。
                For Each renkeiRecord As DataRow In renkeiTable.Select("Not csvID Is NULL")

                    If renkeiRecord("csvID") IsNot DBNull.Value Then
                        Dim IDListNum As Integer
                        Dim csvIDListNum As Integer

                        IDListNum = Integer.Parse(renkeiRecord("ID").ToString)
                        csvIDListNum = Integer.Parse(renkeiRecord("csvID").ToString)

                        ' Empty CSV values become DBNull, and the others are assigned to the
                        ' master column. For example, a mapping row with ID 0 and csvID 2 copies
                        ' CSV field 2 into master column 0.
                        If Not originalRow(csvIDListNum).ToString = "" Then
                            _stdtableRow(IDListNum) = originalRow(csvIDListNum)

                        Else
                            _stdtableRow(IDListNum) = DBNull.Value

                        End If

                    End If

                Next

                setcolTable.Rows.Add(_stdtableRow)

            Next

            ' The result is stored before the viewer opens, so a cancel there can clear it again.
            _return_Table = setcolTable.Copy
            _importColsNameList.Clear()

            Dim recordID As Integer
            For Each record As DataRow In renkeiTable.Select("Not csvID Is NULL")
                recordID = Integer.Parse(record("ID").ToString)
                ' Names come from the wTable clone, so they are the real column names rather than
                ' the field_names display names.
                Dim x As String = _original_datatable.Columns(recordID).ColumnName
                _importColsNameList.Add(x)
            Next

            Dim form As New csv_dataview()
            form.wTable = _csvReadDataTable
            form.Call_Flag = 2
            form.ShowDialog()

            ' A cancel discards the result and keeps this form open; otherwise the form closes
            ' with _return_Table kept for GetTable.
            If form.Cancel_Flag Then
                _return_Table = Nothing
            Else
                Me.Close()
            End If

            form.Dispose()
        End If

    End Sub

End Class
