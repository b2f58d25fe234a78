''' <summary>
''' Bank and branch register form that exports the caller's table to a CSV file on the desktop and
''' imports a CSV through the csv_read dialog, checking each field. The caller must set wTable
''' before the form loads, because Load builds all three working tables from it. On import,
''' CsvInportChk fills _dataTable_Input. If every check passes, the form closes so the caller can
''' read Get_Table and GetImportColsNameList. If any check fails, the input table is emptied and the
''' form stays open.
''' </summary>
Public Class frmBankCSV

    Private _dataTable_Input As DataTable = New DataTable()
    Private _dataTable_CSVOUT As DataTable = New DataTable()
    Private _dataTable_default As DataTable = New DataTable()
    Private _importColsNameList As New List(Of String)

    Private _wTable As DataTable
    Property wTable As DataTable
        Get
            Return _wTable
        End Get
        Set(value As DataTable)
            _wTable = value
        End Set
    End Property

    Private Sub frmShiharaisakiCSV_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Clone copies only the schema, so the import table starts empty. Copy also takes the
        ' rows, so export writes the data as it stood at load time. _dataTable_default stays empty
        ' and serves as the template for resetting the import table.
        _dataTable_Input = _wTable.Clone
        _dataTable_CSVOUT = _wTable.Copy
        _dataTable_default = _wTable.Clone
    End Sub

    Private Sub Cmd_csv_out_Click(sender As Object, e As EventArgs) Handles Cmd_csv_out.Click
        Try
            Cursor = Cursors.WaitCursor

            If _dataTable_CSVOUT.Rows.Count = 0 Then
                MessageBox.Show("出力データがありません。", "情報", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Cursor = Cursors.Arrow

                Return
            End If

            ' ヘッダーリスト作成
            Dim useHeaderList As List(Of String) = CreateHeaderList()

            ' Each element becomes one output line as a string array: the header labels first,
            ' then one array per data row.
            Dim dataArray As New ArrayList
            dataArray.Add(useHeaderList.ToArray)

            ' ヘッダー行を取得・設定
            Dim maxColIndex As Integer = _dataTable_CSVOUT.Columns.Count

            Dim usecolsName As New List(Of String)
            ' The header labels are a fixed list and are not read from the table. The table's
            ' columns other than SEQ, taken in table order, must therefore line up one for one
            ' with those six labels.
            For Each col As DataColumn In _dataTable_CSVOUT.Columns
                If col.ColumnName = "SEQ" Then Continue For
                usecolsName.Add(col.ColumnName)
            Next

            ' データセットをオブジェクトで書き出す
            For Each row As DataRow In _dataTable_CSVOUT.Rows
                ' A row deleted on the screen but not yet saved is not written.
                If row.RowState = DataRowState.Deleted Then Continue For
                Dim cols As New List(Of String)
                ' Reading a Deleted row by column name throws DeletedRowInaccessibleException, so
                ' the skip above must come before this loop.
                For Each kind As String In usecolsName
                    cols.Add(row(kind).ToString)
                Next
                dataArray.Add(cols.ToArray)
            Next

            Dim csv As New ClsCSV

            Dim filePath As String = System.IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory), "銀行登録.csv")
            ' A Linux home may have no Desktop folder.
            System.IO.Directory.CreateDirectory(System.IO.Path.GetDirectoryName(filePath))
            ' The Boolean from PutDataList picks the message. An exception here or from the folder
            ' creation goes to the Catch below instead.
            If csv.PutDataList(filePath, dataArray, False) Then
                MessageBox.Show("銀行登録CSVをデスクトップに「銀行登録.csv」という名前で出力しました。", "情報", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("銀行登録CSV出力に失敗しました。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            MessageBox.Show("銀行登録CSV出力中にエラーが発生しました。" & vbCrLf & ex.Message, "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Arrow
        End Try

    End Sub

    Private Sub Cmd_CSV_Input_Click(sender As Object, e As EventArgs) Handles Cmd_CSV_Input.Click

        ' Answering No closes the form without importing, so Get_Table then returns an empty
        ' table.
        If MessageBox.Show("銀行・支店情報のデータを取り込みます。" & vbCrLf & vbCrLf &
                           "金融機関番号と支店番号で照合し、銀行・支店登録に同じが金融機関番号と支店番号が既にある場合は上書きします。" & vbCrLf & vbCrLf &
                           "ない場合は新規行として追加します。" & vbCrLf & vbCrLf &
                           "金融機関番号と支店番号は必須項目です。" & vbCrLf & vbCrLf &
                           " csvファイルを取り込みますか？", "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then
            Cursor = Cursors.Arrow
            Me.Close()
            Return
        End If

        ' The dialog gets the screen's schema without SEQ, so SEQ is never offered as an import
        ' target.
        Dim refTable As DataTable = wTable.Clone

        refTable.Columns.Remove("SEQ")
        Dim useColsName As List(Of String) = CreateHeaderList()

        ' Labels containing either key field name are replaced with a marked version; e.g. 支店番号
        ' becomes 支店番号（照合項目）. The other labels pass unchanged.
        For i = 0 To useColsName.Count - 1
            If useColsName(i).Contains("金融機関番号") Then
                useColsName(i) = "金融機関番号（照合項目）"
            End If

            If useColsName(i).Contains("支店番号") Then
                useColsName(i) = "支店番号（照合項目）"
            End If
        Next

        ' CSVファイル読み込み
        Dim tmpData As csv_read = New csv_read
        tmpData.wTable = refTable
        tmpData.lblMsg = "「金融機関番号」「支店番号」は照合項目になるので必ず指定してください。"
        tmpData.field_names = useColsName
        tmpData.ShowDialog()
        Dim readDt As DataTable = tmpData.GetTable()
        _importColsNameList = tmpData.GetImportColsNameList()
        tmpData.Dispose()

        ' Cancelling the dialog or reading no rows returns with the form still open and nothing
        ' changed.
        If readDt Is Nothing OrElse readDt.Rows.Count = 0 Then Return

        Dim ret = CsvInportChk(readDt)

        ' On failure the input table becomes an empty clone, which drops every row CsvInportChk
        ' added, valid ones included, so an import either loads every row or none. The errors for
        ' all rows are shown together.
        If ret.result = False Then
            _dataTable_Input = _dataTable_default.Clone

            MessageBox.Show(String.Join(vbCrLf, CType(ret.ErrList, IEnumerable(Of String))), "エラー",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)

            Exit Sub

        Else
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Returns Object holding an anonymous type, so the caller reads .result and .ErrList by late
    ''' binding. Every row is appended to _dataTable_Input even when a field fails a check.
    ''' </summary>
    Private Function CsvInportChk(ByVal readDt As DataTable)
        Dim Result As Boolean = True
        Dim ErrList As New List(Of String)
        Dim strWork As String

        ' CSVファイルの内容を取得 & (繰り返し)チェック
        For Each readRow As DataRow In readDt.Rows

            ' Each value is first copied as read. The Select Case below overwrites it only for the
            ' six known column names, so any other column keeps its raw value.
            Dim dtRow As DataRow = _dataTable_Input.NewRow
            For Each readCol As DataColumn In readDt.Columns
                dtRow(readCol.ColumnName) = readRow(readCol.ColumnName)
                strWork = readRow(readCol.ColumnName).ToString

                Select Case readCol.ColumnName
                    Case "bankCD"
                        If strWork = "" Then
                            ' Row numbers in messages are 1-based positions in readDt.
                            ErrList.Add(readDt.Rows.IndexOf(readRow) + 1 & "行目の金融機関番号が入っていません")
                            Result = False
                        ElseIf Not IsNumeric(readRow(readCol.ColumnName)) Then
                            ErrList.Add(readDt.Rows.IndexOf(readRow) + 1 & "行目の金融機関番号が数値ではありません")
                            Result = False
                        ElseIf IsNumeric(readRow(readCol.ColumnName)) AndAlso readRow(readCol.ColumnName).ToString.Length > 4 Then
                            ErrList.Add(readDt.Rows.IndexOf(readRow) + 1 & "行目の金融機関番号の桁が正しくありません")
                            Result = False
                        Else
                            dtRow(readCol.ColumnName) = fncZeroLeftOrRight(LeftRightEnum.Right, readRow(readCol.ColumnName).ToString, 4)

                        End If

                    Case "bankName"
                        If strWork <> "" AndAlso readRow(readCol.ColumnName).ToString.Length > 100 Then
                            ErrList.Add(readDt.Rows.IndexOf(readRow) + 1 & "行目の金融機関名が長すぎます。100文字まで入力可能です。")
                            Result = False
                        Else
                            dtRow(readCol.ColumnName) = strWork
                        End If

                    Case "bankKana"
                        ' The length test runs before the katakana test, so a value that is both
                        ' too long and not kana reports only the length error. An empty value
                        ' passes both tests.
                        If strWork <> "" AndAlso readRow(readCol.ColumnName).ToString.Length > 15 Then
                            ErrList.Add(readDt.Rows.IndexOf(readRow) + 1 & "行目の金融機関名ｶﾅが長すぎます。15文字まで入力可能です。")
                            Result = False
                        ElseIf strWork <> "" AndAlso Not fncIsHalfKatakana(readRow(readCol.ColumnName).ToString) Then
                            ErrList.Add(readDt.Rows.IndexOf(readRow) + 1 & "行目の金融機関名ｶﾅにｶﾅ以外の文字が含まれています。")
                            Result = False
                        Else
                            dtRow(readCol.ColumnName) = strWork
                        End If

                    Case "shitenCD"
                        If strWork = "" Then
                            ErrList.Add(readDt.Rows.IndexOf(readRow) + 1 & "行目の支店番号が入っていません")
                            Result = False
                        ElseIf Not IsNumeric(readRow(readCol.ColumnName)) Then
                            ErrList.Add(readDt.Rows.IndexOf(readRow) + 1 & "行目の支店番号が数値ではありません")
                            Result = False
                        ElseIf IsNumeric(readRow(readCol.ColumnName)) AndAlso readRow(readCol.ColumnName).ToString.Length > 3 Then
                            ErrList.Add(readDt.Rows.IndexOf(readRow) + 1 & "行目の支店番号の桁が正しくありません")
                            Result = False
                        Else
                            dtRow(readCol.ColumnName) = fncZeroLeftOrRight(LeftRightEnum.Right, readRow(readCol.ColumnName).ToString, 3)
                        End If

                    Case "shitenName"
                        If strWork <> "" AndAlso readRow(readCol.ColumnName).ToString.Length > 100 Then
                            ErrList.Add(readDt.Rows.IndexOf(readRow) + 1 & "行目の支店名が長すぎます。100文字まで入力可能です。")
                            Result = False
                        Else
                            dtRow(readCol.ColumnName) = strWork
                        End If
                    Case "shitenKana"
                        If strWork <> "" AndAlso readRow(readCol.ColumnName).ToString.Length > 15 Then
                            ErrList.Add(readDt.Rows.IndexOf(readRow) + 1 & "行目の支店ｶﾅが長すぎます。15文字まで入力可能です。")
                            Result = False
                        ElseIf strWork <> "" AndAlso Not fncIsHalfKatakana(readRow(readCol.ColumnName).ToString) Then
                            ErrList.Add(readDt.Rows.IndexOf(readRow) + 1 & "行目の支店名ｶﾅにｶﾅ以外の文字が含まれています。")
                            Result = False
                        Else
                            dtRow(readCol.ColumnName) = strWork
                        End If

                End Select

            Next

            _dataTable_Input.Rows.Add(dtRow)

        Next

        Return New With {.result = Result, .ErrList = ErrList}

    End Function

    Private Sub Cmd_Back_Click(sender As Object, e As EventArgs) Handles Cmd_Back.Click

        Me.Close()

    End Sub

    Private Function CreateHeaderList() As List(Of String)

        Return New List(Of String) From {
                                        "金融機関番号",
                                        "金融機関名",
                                        "金融機関ｶﾅ",
                                        "支店番号",
                                        "支店名",
                                        "支店名ｶﾅ"
                                        }
    End Function

    Public Function Get_Table() As Data.DataTable
        ' Holds the checked rows only after a successful import. Otherwise it is an empty table
        ' with the screen's schema.
        Return _dataTable_Input
    End Function

    Public Function GetImportColsNameList() As List(Of String)
        ' Set whenever the dialog is shown, including imports that later fail validation.
        Return _importColsNameList
    End Function


End Class
