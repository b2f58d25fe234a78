''' <summary>
''' Reads and writes comma-separated files encoded with code page 932. FileReadEx parses a file with
''' TextFieldParser into an ArrayList of String() rows, and PutDataList takes an ArrayList of the
''' same shape and writes one line per row. The three private helpers work as a chain:
''' EncloseDoubleQuotesIfNeed asks NeedEncloseDoubleQuotes and only then calls EncloseDoubleQuotes.
''' </summary>
Public Class ClsCSV

    ''' <summary>
    ''' A missing file does not raise an error to the caller: a message box is shown and an empty
    ''' ArrayList is returned. Any other failure is rethrown as a new Exception whose message is the
    ''' Japanese prefix followed directly by the original message.
    ''' </summary>
    Public Function FileReadEx(ByRef path As String, Optional isTrimWhiteSpace As Boolean = True) As ArrayList
        Dim arrRet As New ArrayList
        Try
            If Not System.IO.File.Exists(path) Then
                MessageBox.Show("読み込むファイルが見つかりません。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return arrRet
            End If

            Using parser As New Microsoft.VisualBasic.FileIO.TextFieldParser(
                path, System.Text.Encoding.GetEncoding(932))

            With parser
                '= パーサの設定 =
                'フィールドが , で区切られていることを設定する
                .SetDelimiters(",")
                ' When isTrimWhiteSpace is True, the parser strips leading and trailing white
                ' space from each field, so values whose outer spaces matter need False.
                .TrimWhiteSpace = isTrimWhiteSpace

                While Not (.EndOfData)
                    '= 1行読み込み =
                    'フィールドを文字列配列で取得する
                    Dim currentRow As String() = .ReadFields()

                    ' Each element added is a String() of that line's fields, so rows may differ
                    ' in length.
                    arrRet.Add(currentRow)
                End While

            End With

            End Using

        Catch ex As Exception
            Throw New Exception("ファイル読み込み処理でエラーが発生しました" & ex.Message)
        End Try
        Return arrRet
    End Function

    ''' <summary>
    ''' Doubles every quote and wraps the result in quotes, e.g. ab"c becomes "ab""c".
    ''' </summary>
    Private Function EncloseDoubleQuotes(ByVal [field] As Object) As String
        If [field].IndexOf("""") > -1 Then
            [field] = [field].Replace("""", """""")
        End If
        Return """" + [field] + """"
    End Function

    Private Function NeedEncloseDoubleQuotes(ByVal [field] As Object) As Boolean
        ' A field is quoted when it holds a quote, comma, CR or LF, or starts or ends with a space or
        ' tab.
        Return [field].IndexOf("""") > -1 OrElse [field].IndexOf(",") > -1 OrElse [field].IndexOf(vbCr) > -1 OrElse [field].IndexOf(vbLf) > -1 OrElse [field].IndexOf(vbCrLf) > -1 OrElse [field].StartsWith(" ") OrElse [field].StartsWith(vbTab) OrElse [field].EndsWith(" ") OrElse [field].EndsWith(vbTab)
    End Function

    Private Function EncloseDoubleQuotesIfNeed(ByVal [field] As String) As String
        If NeedEncloseDoubleQuotes([field]) Then
            Return EncloseDoubleQuotes([field])
        End If
        Return [field]
    End Function


    ''' <summary>
    ''' Writes dataList to csvPath and replaces any existing content. Every element must be a
    ''' String(), or the For Each cast throws. An empty dataList leaves an empty file and returns
    ''' True. On an error the writer is closed and the exception is rethrown.
    ''' </summary>
    Public Function PutDataList(ByVal csvPath As String, ByVal dataList As ArrayList, Optional LastRowKaigyoFlg As Boolean = True) As Boolean
        Dim bRet As Boolean = False

        If Not System.IO.File.Exists(csvPath) Then
            Using System.IO.File.Create(csvPath)
            End Using

        End If

        ' Code page 932, the ANSI code page of the Japanese Windows this was written for (Mono's
        ' Encoding.Default is UTF-8 or ASCII); FileReadEx and csv_read decode with it.
        Dim sw As New System.IO.StreamWriter(csvPath, False, System.Text.Encoding.GetEncoding(932))
        Dim MaxLine As Integer = dataList.Count - 1

        Try
            Dim lineCt As Integer = 0
            For Each rows() As String In dataList

                Dim cols As New Generic.List(Of String)
                Dim txtData As String = String.Empty

                For Each strCol As String In rows
                    cols.Add(Me.EncloseDoubleQuotesIfNeed(strCol))
                Next
                txtData = String.Join(",", cols)

                ' With LastRowKaigyoFlg False the last row gets no line terminator. For three rows
                ' MaxLine is 2, so rows 0 and 1 use WriteLine and row 2 uses Write.
                If LastRowKaigyoFlg = False Then
                    If lineCt = MaxLine Then
                        sw.Write(txtData)
                    Else
                        sw.WriteLine(txtData)
                    End If
                Else
                    sw.WriteLine(txtData)
                End If

                lineCt += 1

            Next

            sw.Close()
            bRet = True

        Catch ex As Exception
            sw.Close()
            Throw ex
        End Try

        Return bRet

    End Function

End Class
