' Imports a Shift_JIS CSV into the 書式決裁者マスタ table through OleDb and replaces whatever the table
' held before. Komok500tbl_インポート reads a folder and a file name from text boxes on the form and
' empties the table. It then reads the file one line at a time, hides commas inside quoted fields,
' splits each line, and copies fixed column positions into six groups of approver values. Each
' line whose first field is not 収入ＡＡ項目 is written as six rows, one for each 区分 value from 1 to 6,
' and the running count is shown on the form as reading goes on. It returns True once reading
' stops, and False when the drive, the directory or the file is missing.
Partial Public Class TLfrmMasterCsvInput
    Inherits System.Windows.Forms.Form

#Region "★決裁者マスタ取込"
    '************************************************************************************************
    '★決裁者マスタ
    '
    '************************************************************************************************
    Private Function Komok500tbl_インポート() As Boolean
        ' Only the three file-location exceptions are caught here, and each returns False; any
        ' other exception, such as an OleDb failure during the DELETE or an INSERT, goes to the
        ' caller. The reader is opened before the table is emptied, so a missing file returns
        ' False and the table keeps its contents.
        Try
            ' Holds the raw text of the current line, or Nothing once ReadLine passes the end of
            ' the file.
            Dim bufferString As String
            Dim strSQL As String

            ' Counts only the lines that are written to the table; the line that starts with
            ' 収入ＡＡ項目 is not counted.
            Dim lngRow As Integer

            ' Zero-based column index; the Select Case below chooses the target variable from it.
            Dim iLine As Integer

            ' Holds the rewritten line, in which each comma inside a quoted field has become the
            ' marker text split.
            Dim wrkS As String
            ' Local char array that hides the VB InStr function inside this method; it is only
            ' used to copy the two text box values.
            Dim InStr() As Char
            ' Holds the fields of the current line after splitting on commas; the index of each
            ' field is its column number.
            Dim wkstr() As String

            ' Holds one quoted field after its inner commas have been replaced by the marker.
            Dim wrkSplitL As String

            ' The number in the variable name runs one below the 区分 number, so w_kessai_N belongs
            ' to 区分1 and w_kessai_3_2 is 区分4 決裁者2.
            Dim w_kessai_1 As String             ' 区分１ 決裁者１
            Dim w_kessai_2 As String             ' 区分１ 決裁者２
            Dim w_kessai_3 As String             ' 区分１ 決裁者３
            Dim w_kessai_4 As String             ' 区分１ 決裁者４
            Dim w_kessai_5 As String             ' 区分１ 決裁者５
            Dim w_kessai_6 As String             ' 区分１ 決裁者６
            Dim w_kessai_7 As String             ' 区分１ 決裁者７

            Dim w_kessai_1_1 As String             ' 区分２ 決裁者１
            Dim w_kessai_1_2 As String             ' 区分２ 決裁者２
            Dim w_kessai_1_3 As String             ' 区分２ 決裁者３
            Dim w_kessai_1_4 As String             ' 区分２ 決裁者４
            Dim w_kessai_1_5 As String             ' 区分２ 決裁者５
            Dim w_kessai_1_6 As String             ' 区分２ 決裁者６
            Dim w_kessai_1_7 As String             ' 区分２ 決裁者７

            ' 区分3 has only six approvers; its 決裁者７ column is written as an empty literal in the
            ' INSERT below.
            Dim w_kessai_2_1 As String             ' 区分３ 決裁者１
            Dim w_kessai_2_2 As String             ' 区分３ 決裁者２
            Dim w_kessai_2_3 As String             ' 区分３ 決裁者３
            Dim w_kessai_2_4 As String             ' 区分３ 決裁者４
            Dim w_kessai_2_5 As String             ' 区分３ 決裁者５
            Dim w_kessai_2_6 As String             ' 区分３ 決裁者６

            Dim w_kessai_3_1 As String             ' 区分４ 決裁者１
            Dim w_kessai_3_2 As String             ' 区分４ 決裁者２
            Dim w_kessai_3_3 As String             ' 区分４ 決裁者３
            Dim w_kessai_3_4 As String             ' 区分４ 決裁者４
            Dim w_kessai_3_5 As String             ' 区分４ 決裁者５
            Dim w_kessai_3_6 As String             ' 区分４ 決裁者６
            Dim w_kessai_3_7 As String             ' 区分４ 決裁者７

            ' 区分5 and 区分6 have three approvers each; their 決裁者４ to ７ columns are written as empty
            ' literals.
            Dim w_kessai_4_1 As String             ' 区分５ 決裁者１
            Dim w_kessai_4_2 As String             ' 区分５ 決裁者２
            Dim w_kessai_4_3 As String             ' 区分５ 決裁者３

            Dim w_kessai_5_1 As String             ' 区分６ 決裁者１
            Dim w_kessai_5_2 As String             ' 区分６ 決裁者２
            Dim w_kessai_5_3 As String             ' 区分６ 決裁者３

            ' wdir is the folder text and fn is the file name, both taken from the form.
            Dim wdir As String
            Dim fn As String

            ' These values are cleared only here, before the first line. A later line with fewer
            ' columns leaves every variable past its last column holding the previous line's
            ' value.
            w_kessai_1 = ""             ' 区分１ 決裁者１
            w_kessai_2 = ""             ' 区分１ 決裁者２
            w_kessai_3 = ""             ' 区分１ 決裁者３
            w_kessai_4 = ""             ' 区分１ 決裁者４
            w_kessai_5 = ""             ' 区分１ 決裁者５
            w_kessai_6 = ""             ' 区分１ 決裁者６
            w_kessai_7 = ""             ' 区分１ 決裁者７

            w_kessai_1_1 = ""             ' 区分２ 決裁者１
            w_kessai_1_2 = ""             ' 区分２ 決裁者２
            w_kessai_1_3 = ""             ' 区分２ 決裁者３
            w_kessai_1_4 = ""             ' 区分２ 決裁者４
            w_kessai_1_5 = ""             ' 区分２ 決裁者５
            w_kessai_1_6 = ""             ' 区分２ 決裁者６
            w_kessai_1_7 = ""             ' 区分２ 決裁者７

            w_kessai_2_1 = ""             ' 区分３ 決裁者１
            w_kessai_2_2 = ""             ' 区分３ 決裁者２
            w_kessai_2_3 = ""             ' 区分３ 決裁者３
            w_kessai_2_4 = ""             ' 区分３ 決裁者４
            w_kessai_2_5 = ""             ' 区分３ 決裁者５
            w_kessai_2_6 = ""             ' 区分３ 決裁者６

            w_kessai_3_1 = ""             ' 区分４ 決裁者１
            w_kessai_3_2 = ""             ' 区分４ 決裁者２
            w_kessai_3_3 = ""             ' 区分４ 決裁者３
            w_kessai_3_4 = ""             ' 区分４ 決裁者４
            w_kessai_3_5 = ""             ' 区分４ 決裁者５
            w_kessai_3_6 = ""             ' 区分４ 決裁者６
            w_kessai_3_7 = ""             ' 区分４ 決裁者７

            w_kessai_4_1 = ""             ' 区分５ 決裁者１
            w_kessai_4_2 = ""             ' 区分５ 決裁者２
            w_kessai_4_3 = ""             ' 区分５ 決裁者３

            w_kessai_5_1 = ""             ' 区分６ 決裁者１
            w_kessai_5_2 = ""             ' 区分６ 決裁者２
            w_kessai_5_3 = ""             ' 区分６ 決裁者３

            '' CSVファイル読み込み Start
            InStr = TxFilePath.Text.ToCharArray
            ' The copy through the char array yields the same text. The folder and the file name
            ' are joined with no separator added, so TxFilePath must already end with a path
            ' separator.
            wdir = New String(InStr)

            ' The file name comes from the seventh file text box, and the results go to the
            ' matching count and status boxes, TxFileCount7 and TxFileCpyMsg7.
            InStr = TxFileName7.Text.ToCharArray
            fn = New String(InStr)

            ' The file is opened before the connection and the DELETE, so a missing drive,
            ' directory or file throws before the table is changed. The bytes are decoded as
            ' Shift_JIS.
            Dim objReader As New System.IO.StreamReader _
                (wdir.ToString & fn.ToString, System.Text.Encoding.GetEncoding("shift_jis"))

            '■定義情報、OleDB接続
            Dim cn As New System.Data.OleDb.OleDbConnection

            ' mdl_conn supplies the connection string and is declared elsewhere in the class.
            cn.ConnectionString = mdl_conn
            cn.Open()

            strSQL = ""
            ' Every row is removed, so the import fully replaces the table and merges nothing. If
            ' the file is empty, the method still returns True and leaves the table empty.
            strSQL += "DELETE * FROM " & "書式決裁者マスタ"
            ' This one command object first runs the DELETE and is then reused with new
            ' CommandText for every INSERT.
            Dim cm As New System.Data.OleDb.OleDbCommand(strSQL, cn)
            cm.ExecuteNonQuery()

            ' The first line is read before the loop, and each later line is read at the bottom of
            ' the loop body.
            bufferString = objReader.ReadLine ' ReadLineメソッドを使うと1行ずつ読み込める

            'レコードループ
            lngRow = 0
            ' At the end of the file ReadLine returns Nothing, and VB string comparison treats
            ' Nothing as equal to "", so the loop stops there. It also stops at the first empty
            ' line, and any lines after that line are never read.
            Do Until bufferString = ""
                strSQL = ""

                ' leftQ matches a comma followed by a quote, which opens a quoted field. rightQ
                ' matches a quote followed by a comma, which closes one.
                Dim leftQ As String = ",""" ' --- 左クォート文字列
                Dim rightQ As String = """," ' --- 右クォート文字列
                Dim i As Integer
                Dim j As Integer
                Dim wrkSplit As String

                wrkS = ""
                wrkSplit = ""
                wrkSplitL = ""
                i = 0

                ' This scan rewrites the line so that commas inside quoted fields do not split it.
                ' A quote opens a field only when it directly follows a comma, so the first field
                ' is never treated as quoted. For example, a,"x,y",b becomes a,"xsplity",b,
                ' which Split turns into three fields: a, "xsplity" and b.
                For j = 1 To Len(bufferString)
                    i += 1
                    ' Two characters starting at j are compared; at the last position Mid returns
                    ' only one character, so a comma that ends the line never opens a quoted
                    ' field.
                    If Mid(bufferString, j, 2).ToString = leftQ.ToString Then
                        wrkS += Mid(bufferString, j, 1).ToString
                        ' VB allows changing the loop variable inside a For. This step moves j
                        ' past the copied comma, so the inner scan starts on the opening quote and
                        ' copies it into the quoted text.
                        j += 1
                        ' Copies characters up to and including the closing quote. If the quoted
                        ' field is the last one on the line, no closing quote-comma pair is found,
                        ' so the loop runs to the end of the line and i ends one past its length.
                        For i = j To Len(bufferString)
                            If Mid(bufferString, i, 2).ToString = rightQ.ToString Then
                                ' The closing quote is kept here and removed later, together with
                                ' the opening quote, when the field is read.
                                wrkSplit += Mid(bufferString, i, 1)
                                Exit For
                            Else
                                wrkSplit += Mid(bufferString, i, 1)
                            End If
                        Next
                        ' Commas inside the quoted text become the marker split, so the Split
                        ' below does not break the field; the field-mapping cases turn the marker
                        ' back into commas.
                        wrkSplitL = Replace(wrkSplit, ",", "split")
                        wrkSplit = ""
                        wrkS += wrkSplitL
                        wrkSplitL = ""
                        ' j is set to the position of the closing quote, so Next moves on to the
                        ' comma after it and that comma is copied as a real separator. For
                        ' a,"x,y",b the inner scan stops with i at 7, and the next pass copies the
                        ' comma at position 8.
                        j = i
                    Else
                        wrkS += Mid(bufferString, j, 1).ToString
                    End If

                Next
                ' Split always returns at least one element, so wkstr(0) exists even for a line
                ' that has no commas.
                wkstr = Split(wrkS, ",") ' ・・・ A, B, C


                ' The raw first field is compared with quotes still present, so the line is
                ' skipped only when that field is exactly 収入ＡＡ項目 with no quotes or spaces. A
                ' skipped line is neither counted nor written.
                If wkstr(0).ToString <> "収入ＡＡ項目" Then
                    lngRow = lngRow + 1

                    ' Only the columns present on the line are visited. Any mapped column beyond
                    ' the line's length is not assigned, so it keeps the value left by an earlier
                    ' line.
                    For iLine = 0 To UBound(wkstr)
                        Select Case iLine
                            Case 0          ' 区分１ 決裁者１
                                ' Each mapped column first turns the split marker back into a
                                ' comma and then removes every double quote, so "xsplity" becomes
                                ' x,y. An empty field sets the variable to "".
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    w_kessai_1 = Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                Else
                                    w_kessai_1 = ""
                                End If
                            Case 1          ' 区分１ 決裁者２
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    w_kessai_2 = Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                Else
                                    w_kessai_2 = ""
                                End If
                            Case 2          ' 区分１ 決裁者３
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    w_kessai_3 = Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                Else
                                    w_kessai_3 = ""
                                End If
                            Case 3          ' 区分１ 決裁者４
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    w_kessai_4 = Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                Else
                                    w_kessai_4 = ""
                                End If
                            Case 4          ' 区分１ 決裁者５
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    w_kessai_5 = Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                Else
                                    w_kessai_5 = ""
                                End If
                            Case 5          ' 区分１ 決裁者６
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    w_kessai_6 = Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                Else
                                    w_kessai_6 = ""
                                End If
                            Case 6          ' 区分１ 決裁者７
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    w_kessai_7 = Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                Else
                                    w_kessai_7 = ""
                                End If
                            Case 7          ' 未使用
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    Call Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                End If
                            Case 8          ' 未使用
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    Call Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                End If
                            Case 9          ' 未使用
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    Call Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                End If
                            Case 10          ' 未使用
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    Call Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                End If
                            Case 11          ' 未使用
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    Call Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                End If
                            Case 12          ' 未使用
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    Call Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                End If


                            ' Columns 13 to 19 fill the seven approvers of 区分2.
                            Case 13          ' 区分２ 決裁者１
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    w_kessai_1_1 = Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                Else
                                    w_kessai_1_1 = ""
                                End If
                            Case 14          ' 区分２ 決裁者２
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    w_kessai_1_2 = Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                Else
                                    w_kessai_1_2 = ""
                                End If
                            Case 15          ' 区分２ 決裁者３
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    w_kessai_1_3 = Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                Else
                                    w_kessai_1_3 = ""
                                End If
                            Case 16          ' 区分２ 決裁者４
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    w_kessai_1_4 = Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                Else
                                    w_kessai_1_4 = ""
                                End If
                            Case 17          ' 区分２ 決裁者５
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    w_kessai_1_5 = Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                Else
                                    w_kessai_1_5 = ""
                                End If
                            Case 18          ' 区分２ 決裁者６
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    w_kessai_1_6 = Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                Else
                                    w_kessai_1_6 = ""
                                End If
                            Case 19          ' 区分２ 決裁者７
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    w_kessai_1_7 = Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                Else
                                    w_kessai_1_7 = ""
                                End If
                            Case 20          ' 未使用
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    Call Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                End If
                            Case 21          ' 未使用
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    Call Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                End If
                            Case 22          ' 未使用
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    Call Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                End If
                            Case 23          ' 未使用
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    Call Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                End If
                            Case 24          ' 未使用
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    Call Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                End If
                            Case 25          ' 未使用
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    Call Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                End If
                            Case 26          ' 未使用
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    Call Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                End If
                            Case 27          ' 未使用
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    Call Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                End If
                            Case 28          ' 未使用
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    Call Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                End If
                            Case 29          ' 未使用
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    Call Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                End If


                            ' Columns 30 to 36 fill 区分4. They come before the 区分3 columns in the
                            ' file, but the 区分4 row is still written fourth.
                            Case 30          ' 区分４ 決裁者１
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    w_kessai_3_1 = Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                Else
                                    w_kessai_3_1 = ""
                                End If
                            Case 31          ' 区分４ 決裁者２
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    w_kessai_3_2 = Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                Else
                                    w_kessai_3_2 = ""
                                End If
                            Case 32          ' 区分４ 決裁者３
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    w_kessai_3_3 = Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                Else
                                    w_kessai_3_3 = ""
                                End If
                            Case 33          ' 区分４ 決裁者４
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    w_kessai_3_4 = Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                Else
                                    w_kessai_3_4 = ""
                                End If
                            Case 34          ' 区分４ 決裁者５
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    w_kessai_3_5 = Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                Else
                                    w_kessai_3_5 = ""
                                End If
                            Case 35          ' 区分４ 決裁者６
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    w_kessai_3_6 = Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                Else
                                    w_kessai_3_6 = ""
                                End If
                            Case 36          ' 区分４ 決裁者７
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    w_kessai_3_7 = Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                Else
                                    w_kessai_3_7 = ""
                                End If
                            Case 37          ' 未使用
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    Call Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                End If
                            Case 38          ' 未使用
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    Call Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                End If
                            Case 39          ' 未使用
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    Call Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                End If
                            Case 40          ' 未使用
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    Call Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                End If
                            Case 41          ' 未使用
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    Call Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                End If
                            Case 42          ' 未使用
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    Call Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                End If
                            Case 43          ' 未使用
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    Call Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                End If
                            Case 44          ' 未使用
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    Call Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                End If
                            Case 45          ' 未使用
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    Call Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                End If
                            Case 46          ' 未使用
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    Call Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                End If

                            ' Columns 47 to 52 fill the six approvers of 区分3.
                            Case 47          ' 区分３ 決裁者１
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    w_kessai_2_1 = Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                Else
                                    w_kessai_2_1 = ""
                                End If
                            Case 48          ' 区分３ 決裁者２
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    w_kessai_2_2 = Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                Else
                                    w_kessai_2_2 = ""
                                End If
                            Case 49          ' 区分３ 決裁者３
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    w_kessai_2_3 = Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                Else
                                    w_kessai_2_3 = ""
                                End If
                            Case 50          ' 区分３ 決裁者４
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    w_kessai_2_4 = Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                Else
                                    w_kessai_2_4 = ""
                                End If
                            Case 51          ' 区分３ 決裁者５
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    w_kessai_2_5 = Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                Else
                                    w_kessai_2_5 = ""
                                End If
                            Case 52          ' 区分３ 決裁者６
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    w_kessai_2_6 = Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                Else
                                    w_kessai_2_6 = ""
                                End If
                            Case 53          ' 未使用
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    Call Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                End If
                            Case 54          ' 未使用
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    Call Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                End If
                            Case 55          ' 未使用
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    Call Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                End If
                            Case 56          ' 未使用
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    Call Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                End If
                            Case 57          ' 未使用
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    Call Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                End If
                            Case 58          ' 未使用
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    Call Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                End If
                            Case 59          ' 未使用
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    Call Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                End If
                            Case 60          ' 未使用
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    Call Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                End If
                            Case 61          ' 未使用
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    Call Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                End If
                            Case 62          ' 未使用
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    Call Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                End If

                            ' Columns 63 to 65 fill the three approvers of 区分5.
                            Case 63          ' 区分５ 決裁者１
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    w_kessai_4_1 = Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                Else
                                    w_kessai_4_1 = ""
                                End If
                            Case 64          ' 区分５ 決裁者２
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    w_kessai_4_2 = Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                Else
                                    w_kessai_4_2 = ""
                                End If
                            Case 65          ' 区分５ 決裁者３
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    w_kessai_4_3 = Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                Else
                                    w_kessai_4_3 = ""
                                End If

                            ' Columns 66 to 68 fill 区分6, and column 68 is the last one that is
                            ' mapped.
                            Case 66          ' 区分６ 決裁者１
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    w_kessai_5_1 = Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                Else
                                    w_kessai_5_1 = ""
                                End If
                            Case 67          ' 区分６ 決裁者２
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    w_kessai_5_2 = Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                Else
                                    w_kessai_5_2 = ""
                                End If
                            Case 68          ' 区分６ 決裁者３
                                If Not String.IsNullOrEmpty(wkstr(iLine)) Then
                                    w_kessai_5_3 = Replace(Replace(wkstr(iLine).ToString, "split", ","), """", "")
                                Else
                                    w_kessai_5_3 = ""
                                End If


                            ' A column index of 69 or higher shows this message with the whole
                            ' line text and the column index. The For loop then goes on to the
                            ' next column, and the six inserts below still run for this line.
                            Case Else
                                MsgBox("既定のCSVフォーマットでは無いようです。" & vbLf & vbLf & bufferString & "行 " & iLine & "列" & vbLf & vbLf & "処理を中止します。", vbInformation, "確認")
                        End Select

                    Next

                    ' Each line that is not skipped writes six rows, 区分 1 to 6 in order, and 区分 is
                    ' written as a quoted text literal such as '1'.
                    strSQL = ""
                    strSQL += "INSERT INTO " & "[書式決裁者マスタ] "
                    strSQL += "([区分],[決裁者１],[決裁者２],[決裁者３],[決裁者４],[決裁者５],[決裁者６],[決裁者７]) "
                    strSQL += "VALUES "
                    strSQL += "(" & "'" & 1 & "'"
                    ' OleDb binds each ? by its position and not by name, so the parameters must
                    ' be added in the same order as the 決裁者 columns listed above.
                    strSQL += ",?,?,?,?,?,?,?"
                    strSQL += ")"
                    cm.CommandText = strSQL
                    ' The reused command still holds the previous statement's parameters. Without
                    ' this Clear the parameter count would grow with each statement and stop
                    ' matching the placeholders.
                    cm.Parameters.Clear()
                    For Each wkValue As String In New String() {w_kessai_1, w_kessai_2, w_kessai_3, w_kessai_4, w_kessai_5, w_kessai_6, w_kessai_7}
                        ' If(wkValue, "") sends an empty string in place of Nothing, so no
                        ' parameter is bound as a null.
                        cm.Parameters.AddWithValue("?", If(wkValue, ""))
                    Next
                    ' No transaction wraps these statements, so each runs on its own, and rows
                    ' written before an exception stay in the table.
                    cm.ExecuteNonQuery()

                    strSQL = ""
                    strSQL += "INSERT INTO " & "[書式決裁者マスタ] "
                    strSQL += "([区分],[決裁者１],[決裁者２],[決裁者３],[決裁者４],[決裁者５],[決裁者６],[決裁者７]) "
                    strSQL += "VALUES "
                    strSQL += "(" & "'" & 2 & "'"
                    strSQL += ",?,?,?,?,?,?,?"
                    strSQL += ")"
                    cm.CommandText = strSQL
                    cm.Parameters.Clear()
                    For Each wkValue As String In New String() {w_kessai_1_1, w_kessai_1_2, w_kessai_1_3, w_kessai_1_4, w_kessai_1_5, w_kessai_1_6, w_kessai_1_7}
                        cm.Parameters.AddWithValue("?", If(wkValue, ""))
                    Next
                    cm.ExecuteNonQuery()

                    strSQL = ""
                    strSQL += "INSERT INTO " & "[書式決裁者マスタ] "
                    strSQL += "([区分],[決裁者１],[決裁者２],[決裁者３],[決裁者４],[決裁者５],[決裁者６],[決裁者７]) "
                    strSQL += "VALUES "
                    strSQL += "(" & "'" & 3 & "'"
                    ' 区分3 binds six values and writes the literal '' for 決裁者７, which matches the
                    ' six variables in its array.
                    strSQL += ",?,?,?,?,?,?,''"
                    strSQL += ")"
                    cm.CommandText = strSQL
                    cm.Parameters.Clear()
                    For Each wkValue As String In New String() {w_kessai_2_1, w_kessai_2_2, w_kessai_2_3, w_kessai_2_4, w_kessai_2_5, w_kessai_2_6}
                        cm.Parameters.AddWithValue("?", If(wkValue, ""))
                    Next
                    cm.ExecuteNonQuery()


                    strSQL = ""
                    strSQL += "INSERT INTO " & "[書式決裁者マスタ] "
                    strSQL += "([区分],[決裁者１],[決裁者２],[決裁者３],[決裁者４],[決裁者５],[決裁者６],[決裁者７]) "
                    strSQL += "VALUES "
                    strSQL += "(" & "'" & 4 & "'"
                    strSQL += ",?,?,?,?,?,?,?"
                    strSQL += ")"
                    cm.CommandText = strSQL
                    cm.Parameters.Clear()
                    For Each wkValue As String In New String() {w_kessai_3_1, w_kessai_3_2, w_kessai_3_3, w_kessai_3_4, w_kessai_3_5, w_kessai_3_6, w_kessai_3_7}
                        cm.Parameters.AddWithValue("?", If(wkValue, ""))
                    Next
                    cm.ExecuteNonQuery()

                    strSQL = ""
                    strSQL += "INSERT INTO " & "[書式決裁者マスタ] "
                    strSQL += "([区分],[決裁者１],[決裁者２],[決裁者３],[決裁者４],[決裁者５],[決裁者６],[決裁者７]) "
                    strSQL += "VALUES "
                    strSQL += "(" & "'" & 5 & "'"
                    ' 区分5 binds three values and writes '' for 決裁者４ to ７. The number of ?
                    ' placeholders must match the array size of three.
                    strSQL += ",?,?,?,'','','',''"
                    strSQL += ")"
                    cm.CommandText = strSQL
                    cm.Parameters.Clear()
                    For Each wkValue As String In New String() {w_kessai_4_1, w_kessai_4_2, w_kessai_4_3}
                        cm.Parameters.AddWithValue("?", If(wkValue, ""))
                    Next
                    cm.ExecuteNonQuery()

                    strSQL = ""
                    strSQL += "INSERT INTO " & "[書式決裁者マスタ] "
                    strSQL += "([区分],[決裁者１],[決裁者２],[決裁者３],[決裁者４],[決裁者５],[決裁者６],[決裁者７]) "
                    strSQL += "VALUES "
                    strSQL += "(" & "'" & 6 & "'"
                    ' 区分6 uses the same layout as 区分5: three bound values followed by four empty
                    ' literals.
                    strSQL += ",?,?,?,'','','',''"
                    strSQL += ")"
                    cm.CommandText = strSQL
                    cm.Parameters.Clear()
                    For Each wkValue As String In New String() {w_kessai_5_1, w_kessai_5_2, w_kessai_5_3}
                        cm.Parameters.AddWithValue("?", If(wkValue, ""))
                    Next
                    cm.ExecuteNonQuery()


                End If


                ' Reads the next line now so that the Do Until test sees it. At the end of the
                ' file this returns Nothing, which ends the loop.
                bufferString = objReader.ReadLine

                '★カウント
                TxFileCount7.Text = Format(lngRow, "#,##0") & "件"
                ' Refresh repaints the box at once, because the loop runs on the UI thread without
                ' returning to the message loop.
                TxFileCount7.Refresh()

            Loop

            objReader.Close()

            cn.Close()

            ' The finished status is set only on this path. Among the failure paths, only the
            ' missing-file handler writes a status.
            TxFileCpyMsg7.Text = "取込処理 終了"
            TxFileCpyMsg7.Refresh()
            Return True

        Catch ex As System.IO.DriveNotFoundException
            ' For a missing drive or directory only a message box is shown, and TxFileCpyMsg7
            ' keeps its previous text.
            MsgBox(TxFilePath.Text & vbLf & vbLf & "ドライブが見つかりませんでした。", vbInformation, "確認")
            Return False

        Catch ex As System.IO.DirectoryNotFoundException
            MsgBox(TxFilePath.Text & vbLf & vbLf & "ディレクトリが見つかりませんでした。", vbInformation, "確認")
            Return False

        Catch ex As System.IO.FileNotFoundException
            ' The message shows the folder and file name joined as they were opened. This handler
            ' alone also sets the status box to 失敗.
            MsgBox(TxFilePath.Text & TxFileName7.Text & vbLf & vbLf & "ファイルが見つかりませんでした。", vbInformation, "確認")
            TxFileCpyMsg7.Text = "取込処理 失敗"
            TxFileCpyMsg7.Refresh()
            Return False

        End Try

        '******************************************************
    End Function

#End Region

End Class
