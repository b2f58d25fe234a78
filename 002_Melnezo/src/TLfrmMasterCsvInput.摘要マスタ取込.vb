' Imports a Shift_JIS CSV into a work table, then rebuilds the summary master from it, all from a
' Windows form. Control runs from Button12 or F12, through a numeric year check and a
' confirmation, to 処理開始, which runs each import whose checkbox is ticked. The import stages every
' data row in CSV_Import_WKTable as text columns F01 to F40. It then empties 摘要マスタ and refills it
' with one numbered entry per distinct F18 value. The load handler and Button3 fill the folder and
' file-name boxes, and the import joins them by plain concatenation, so the folder text must end
' with a separator.
Imports System.Data.OleDb
Imports System.IO
Imports System.Text
Partial Public Class TLfrmMasterCsvInput
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only after the whole file is staged and the master is rebuilt. Drive, directory
    ''' and file-not-found errors show a message and return False. Any other exception, such as a
    ''' bad number or date or a database error, propagates to the caller.
    ''' </summary>
    Private Function Kakn500tbl_インポート() As Boolean

        Dim wStr1 As String
        Dim wStr() As String
        Dim ix As Integer
        Dim wBuf1 As String
        Dim wBufA As String
        Dim wBufB As String
        Dim wBuf_STR As String = ""
        Dim wBuf_GY As String
        Dim wDammy As String

        Dim wYY As Integer
        Dim wMM As Integer
        Dim wDD As Integer
        Dim wZZ As Integer
        Dim wNM As String
        Dim wNG_TXT As String = ""
        Dim wTRDATE As Date
        Dim wCUTMEDI As String = ""
        Dim wTREMCD As Integer
        Dim wVALUEAB As String = ""
        Dim wVALUECD As String = ""
        Dim wVALUEBR As String = ""
        Dim wTEKICD As String = ""
        Dim wTEKISTR As String = ""
        Dim wVALUES1 As Integer
        Dim wVALUES2 As Integer
        Dim wVALUES3 As Integer
        Dim wVALUES4 As Integer
        Dim wTEKIAB As String = ""
        Dim wTEKIBR As String = ""
        Dim wTEAMIT As String = ""
        Dim wVALUE1 As Double
        Dim wVALUE2 As Double
        Dim wVALUE3 As Double
        Dim wVALUE4 As Double
        Dim wVALUE5 As Double
        Dim wVALUE6 As Integer
        Dim wVALUE7 As String = ""
        Dim wVALUE8 As Integer
        Dim wVALUE9 As Integer
        Dim wVALUE10 As Integer
        Dim wVALUE11 As String = ""

        Try

            ' The reader opens before the connection, so a missing file fails before the work
            ' table is touched.
            Dim wPath As New String(TxFilePath.Text)
            Dim wFile As New String(TxFileName3.Text)
            ' The file is decoded as Shift_JIS. The path is folder text plus file name, for
            ' example "D:\data\" and "Kakn500.csv".
            Dim wStreamReader As New System.IO.StreamReader(wPath.ToString & wFile.ToString, System.Text.Encoding.GetEncoding("shift_jis"))
            Dim wCN As New OleDbConnection
            wCN.ConnectionString = mdl_conn
            wCN.Open()
            wBuf_STR = ""
            ' This one command object is reused for the work-table delete, every row insert and
            ' the grouping query.
            Dim wCMD As New OleDbCommand(wBuf_STR, wCN)
            ' Clearing the staging table first means it holds only this file's rows, with SEQ
            ' starting again at 1.
            wCMD.CommandText = "DELETE FROM CSV_Import_WKTable"
            wCMD.ExecuteNonQuery()

            wStr1 = ""
            wStr1 = wStreamReader.ReadLine()
            ix = 0

            ' The result stays False until the Return True at the end of the Try block.
            Kakn500tbl_インポート = False

            ' In VB, ReadLine's Nothing at end of file compares equal to "". The loop therefore
            ' stops at end of file or at the first blank line, and lines after a blank line are
            ' never read.
            Do While (wStr1 <> "")

                ' These markers find a quoted field: comma-then-quote opens it and
                ' quote-then-comma closes it. Commas inside are masked so the later Split keeps
                ' the field whole.
                wBufA = ",""" '<-"
                wBufB = """," '<-"

                wBuf1 = ""
                wBuf_GY = ""
                wDammy = ""

                ' j is overwritten as the inner scan index, so its increment on the next lines
                ' carries no meaning between quoted fields.
                Dim j As Integer
                j = 0

                ' i is advanced inside the loop, and Next then adds 1 more.
                For i As Integer = 1 To Len(wStr1)

                    j = j + 1

                    ' Trace of 2020,1,"a,b",3. At i=7, the comma is kept and j scans from the
                    ' quote to the closing quote at 12, collecting "a,b". The masked text
                    ' "a@split@b" is appended, i becomes 12, and Next resumes at the comma at 13.
                    ' If no closing marker follows, as with a quoted last field, j ends past the
                    ' line and the outer loop also ends. A quoted first field has no leading
                    ' comma, so it is not masked.
                    If Mid(wStr1, i, 2).ToString = wBufA.ToString Then
                        wBuf1 = wBuf1 & Mid(wStr1, i, 1).ToString '<-"
                        i = i + 1
                        For j = i To Len(wStr1)

                            If Mid(wStr1, j, 2).ToString = wBufB.ToString Then

                                wBuf_GY = wBuf_GY & Mid(wStr1, j, 1)
                                Exit For
                            End If

                            wBuf_GY = wBuf_GY & Mid(wStr1, j, 1)

                        Next
                        ' The quotes stay in the collected text. Only columns 16 to 23 strip them
                        ' and undo the mask.
                        wDammy = Replace(wBuf_GY, ",", "@split@")
                        wBuf_GY = ""
                        wBuf1 = wBuf1 & wDammy

                        wDammy = ""
                        i = j
                    Else
                        wBuf1 = wBuf1 & Mid(wStr1, i, 1).ToString
                    End If
                Next

                ' After masking, each remaining comma is a real column separator. Column indexes
                ' are zero-based.
                wStr = Split(wBuf1, ",")

                ' 文字列が空だったら
                If Not (String.IsNullOrEmpty(wStr(0)) Or (wStr(0).ToString = "年度")) Then


                    ' ix counts only data rows, skipping blank-first-column and header rows. It
                    ' becomes SEQ and the progress count.
                    ix += 1


                    ' Each column index selects its variable. A column absent from a short row
                    ' leaves that variable with its value from the previous row.
                    For ii = 0 To UBound(wStr)

                        Select Case ii
                            Case 0
                                If Not String.IsNullOrEmpty(wStr(ii)) Then
                                    '年度
                                    wYY = Integer.Parse(wStr(ii))
                                Else
                                    wYY = 0
                                End If
                            Case 1
                                If Not String.IsNullOrEmpty(wStr(ii)) Then
                                    wMM = Integer.Parse(wStr(ii))
                                Else
                                    wMM = 0
                                End If
                            Case 2
                                If Not String.IsNullOrEmpty(wStr(ii)) Then
                                    wDD = Integer.Parse(wStr(ii))
                                Else
                                    wDD = 0
                                End If
                            Case 3
                                If Not String.IsNullOrEmpty(wStr(ii)) Then
                                    wZZ = Integer.Parse(wStr(ii))
                                Else
                                    wZZ = 0
                                End If
                            Case 4
                                If Not String.IsNullOrEmpty(wStr(ii)) Then
                                    If wStr(ii).Length = 6 Then
                                        ' With six digits, the first two plus 1988 give the year.
                                        ' For example, 311225 gives 31+1988 = 2019 and the text
                                        ' 2019/12/25. With eight digits, 20200401 gives
                                        ' 2020/04/01.
                                        wNM = CDbl(Mid(wStr(ii), 1, 2)) + 1988 'S版
                                        wNG_TXT = CStr(wNM) & "/" & Mid(wStr(ii), 3, 2) & "/" & Mid(wStr(ii), 5, 2)
                                    ElseIf wStr(ii).Length = 8 Then    'Ｈ版
                                        wNG_TXT = Mid(wStr(ii), 1, 4) & "/" & Mid(wStr(ii), 5, 2) & "/" & Mid(wStr(ii), 7, 2)
                                    End If

                                    ' Date.Parse uses the current culture, and a malformed date
                                    ' throws out of the import.
                                    wTRDATE = Date.Parse(wNG_TXT)
                                Else
                                    ' Nothing for a Date is its minimum value, and that value's
                                    ' text is what F05 receives.
                                    wTRDATE = Nothing
                                End If

                            Case 5
                                If Not String.IsNullOrEmpty(wStr(ii)) Then
                                    wCUTMEDI = wStr(ii).ToString
                                Else
                                    wCUTMEDI = ""
                                End If
                            Case 6
                                If Not String.IsNullOrEmpty(wStr(ii)) Then
                                    wTREMCD = Integer.Parse(wStr(ii))
                                Else
                                    wTREMCD = 0
                                End If
                            Case 7
                                If Not String.IsNullOrEmpty(wStr(ii)) Then
                                    wVALUEAB = wStr(ii)
                                Else
                                    ' Assigning 0 to a String variable stores the text "0".
                                    ' Columns 7 to 10 and 16 to 18 therefore stage "0" when blank.
                                    wVALUEAB = 0
                                End If

                            Case 8
                                If Not String.IsNullOrEmpty(wStr(ii)) Then
                                    wVALUECD = wStr(ii).ToString
                                Else
                                    wVALUECD = 0
                                End If

                            Case 9
                                If Not String.IsNullOrEmpty(wStr(ii)) Then
                                    wVALUEBR = wStr(ii).ToString
                                Else
                                    wVALUEBR = 0
                                End If

                            Case 10
                                If Not String.IsNullOrEmpty(wStr(ii)) Then
                                    wTEKICD = wStr(ii).ToString
                                Else
                                    wTEKICD = 0
                                End If

                            Case 11
                                If Not String.IsNullOrEmpty(wStr(ii)) Then
                                    '摘要
                                    wTEKISTR = wStr(ii).ToString
                                Else
                                    wTEKISTR = ""
                                End If


                            Case 12
                                If Not String.IsNullOrEmpty(wStr(ii)) Then
                                    wVALUES1 = Integer.Parse(wStr(ii))
                                Else
                                    wVALUES1 = 0
                                End If

                            Case 13
                                If Not String.IsNullOrEmpty(wStr(ii)) Then
                                    wVALUES2 = Integer.Parse(wStr(ii))
                                Else
                                    wVALUES2 = 0
                                End If

                            Case 14
                                If Not String.IsNullOrEmpty(wStr(ii)) Then
                                    wVALUES3 = Integer.Parse(wStr(ii))
                                Else
                                    wVALUES3 = 0
                                End If

                            Case 15
                                If Not String.IsNullOrEmpty(wStr(ii)) Then
                                    wVALUES4 = wStr(ii).ToString
                                Else
                                    wVALUES4 = 0
                                End If

                            Case 16
                                If Not String.IsNullOrEmpty(wStr(ii)) Then
                                    ' For text columns 16 to 18, masked commas become real commas
                                    ' again and all double quotes are removed. For example,
                                    ' "x@split@y" becomes x,y.
                                    wNG_TXT = Replace(Replace(wStr(ii).ToString, "@split@", ","), """", "") '<-"
                                    wTEKIAB = wNG_TXT
                                Else
                                    wTEKIAB = 0
                                End If

                            Case 17
                                If Not String.IsNullOrEmpty(wStr(ii)) Then
                                    wNG_TXT = Replace(Replace(wStr(ii).ToString, "@split@", ","), """", "") '<-"
                                    wTEKIBR = wNG_TXT
                                Else
                                    wTEKIBR = 0
                                End If

                            Case 18
                                If Not String.IsNullOrEmpty(wStr(ii)) Then
                                    wNG_TXT = Replace(Replace(wStr(ii).ToString, "@split@", ","), """", "") '<-"
                                    wTEAMIT = wNG_TXT

                                Else
                                    wTEAMIT = 0
                                End If
                            Case 19
                                If Not String.IsNullOrEmpty(wStr(ii)) Then
                                    wNM = Replace(Replace(wStr(ii).ToString, "@split@", ""), """", "") '<-"
                                    wVALUE1 = Double.Parse(wNM)

                                Else
                                    wVALUE1 = 0
                                End If
                            Case 20
                                If Not String.IsNullOrEmpty(wStr(ii)) Then
                                    wNM = Replace(Replace(wStr(ii).ToString, "@split@", ""), """", "")
                                    wVALUE2 = Double.Parse(wNM)

                                Else
                                    wVALUE2 = 0
                                End If

                            Case 21
                                If Not String.IsNullOrEmpty(wStr(ii)) Then
                                    wNM = Replace(Replace(wStr(ii).ToString, "@split@", ""), """", "")
                                    wVALUE3 = Double.Parse(wNM)

                                Else
                                    wVALUE3 = 0
                                End If

                            Case 22
                                If Not String.IsNullOrEmpty(wStr(ii)) Then
                                    wNM = Replace(Replace(wStr(ii).ToString, "@split@", ""), """", "")
                                    wVALUE4 = Double.Parse(wNM)

                                Else
                                    wVALUE4 = 0
                                End If

                            Case 23
                                If Not String.IsNullOrEmpty(wStr(ii)) Then
                                    wNM = Replace(Replace(wStr(ii).ToString, "@split@", ""), """", "")
                                    wVALUE5 = Double.Parse(wNM)

                                Else
                                    wVALUE5 = 0
                                End If

                            Case 24
                                If Not String.IsNullOrEmpty(wStr(ii)) Then
                                    wVALUE6 = Integer.Parse(wStr(ii))

                                Else
                                    wVALUE6 = 0
                                End If

                            Case 25
                                If Not String.IsNullOrEmpty(wStr(ii)) Then
                                    wVALUE7 = wStr(ii).ToString

                                Else
                                    wVALUE7 = ""
                                End If

                            Case 26
                                If Not String.IsNullOrEmpty(wStr(ii)) Then
                                    wVALUE8 = Integer.Parse(wStr(ii))
                                Else
                                    wVALUE8 = 0
                                End If

                            Case 27
                                If Not String.IsNullOrEmpty(wStr(ii)) Then
                                    wVALUE9 = Integer.Parse(wStr(ii))
                                Else
                                    wVALUE9 = 0
                                End If

                            Case 28
                                If Not String.IsNullOrEmpty(wStr(ii)) Then
                                    wVALUE10 = Integer.Parse(wStr(ii))
                                Else
                                    wVALUE10 = 0
                                End If

                            Case 29
                                If Not String.IsNullOrEmpty(wStr(ii)) Then
                                    wVALUE11 = wStr(ii).ToString
                                Else
                                    wVALUE11 = ""
                                End If

                            Case Else
                                ' Shown once per column beyond index 29. The message carries the
                                ' raw line text and the zero-based column index.
                                MsgBox("既定のCSVフォーマットでは無いようです。" & vbLf & vbLf _
                                & wStr1 & "行 " & ii & "列" & vbLf & vbLf & "処理を中止します。", MsgBoxStyle.Information, "確認")

                        End Select
                    Next

                    ' The statement fills SEQ plus 40 text columns. Each value is a quoted
                    ' literal, and single quotes in string fields are doubled, so O'Neil is sent
                    ' as 'O''Neil'. Column index n lands in F(n+1), so index 4's date goes to F05
                    ' and index 17 goes to F18.
                    wBuf_STR = ""
                    wBuf_STR += "INSERT INTO [CSV_Import_WKTable] "
                    wBuf_STR += "([SEQ]"
                    wBuf_STR += ",[F01],[F02],[F03],[F04],[F05],[F06],[F07],[F08],[F09],[F10]"
                    wBuf_STR += ",[F11],[F12],[F13],[F14],[F15],[F16],[F17],[F18],[F19],[F20]"
                    wBuf_STR += ",[F21],[F22],[F23],[F24],[F25],[F26],[F27],[F28],[F29],[F30]"
                    wBuf_STR += ",[F31],[F32],[F33],[F34],[F35],[F36],[F37],[F38],[F39],[F40]"
                    wBuf_STR += ") "
                    wBuf_STR += "VALUES "
                    wBuf_STR += "(" & ix
                    wBuf_STR += ",'" & wYY & "'"
                    wBuf_STR += ",'" & wMM & "'"
                    wBuf_STR += ",'" & wDD & "'"
                    wBuf_STR += ",'" & wZZ & "'"
                    wBuf_STR += ",'" & wTRDATE & "'"
                    wBuf_STR += ",'" & Replace(wCUTMEDI, "'", "''") & "'"
                    wBuf_STR += ",'" & wTREMCD & "'"
                    wBuf_STR += ",'" & Replace(wVALUEAB, "'", "''") & "'"
                    wBuf_STR += ",'" & Replace(wVALUECD, "'", "''") & "'"
                    wBuf_STR += ",'" & Replace(wVALUEBR, "'", "''") & "'"
                    wBuf_STR += ",'" & Replace(wTEKICD, "'", "''") & "'"
                    wBuf_STR += ",'" & Replace(wTEKISTR, "'", "''") & "'"
                    wBuf_STR += ",'" & wVALUES1 & "'"
                    wBuf_STR += ",'" & wVALUES2 & "'"
                    wBuf_STR += ",'" & wVALUES3 & "'"
                    wBuf_STR += ",'" & wVALUES4 & "'"
                    wBuf_STR += ",'" & Replace(wTEKIAB, "'", "''") & "'"
                    wBuf_STR += ",'" & Replace(wTEKIBR, "'", "''") & "'"
                    wBuf_STR += ",'" & Replace(wTEAMIT, "'", "''") & "'"
                    wBuf_STR += ",'" & wVALUE1 & "'"
                    wBuf_STR += ",'" & wVALUE2 & "'"
                    wBuf_STR += ",'" & wVALUE3 & "'"
                    wBuf_STR += ",'" & wVALUE4 & "'"
                    wBuf_STR += ",'" & wVALUE5 & "'"
                    wBuf_STR += ",'" & wVALUE6 & "'"
                    wBuf_STR += ",'" & Replace(wVALUE7, "'", "''") & "'"
                    wBuf_STR += ",'" & wVALUE8 & "'"
                    wBuf_STR += ",'" & wVALUE9 & "'"
                    wBuf_STR += ",'" & wVALUE10 & "'"
                    wBuf_STR += ",'" & wVALUE11 & "'"
                    ' F31 to F40 have no CSV source and receive empty strings.
                    wBuf_STR += ",''"
                    wBuf_STR += ",''"
                    wBuf_STR += ",''"
                    wBuf_STR += ",''"
                    wBuf_STR += ",''"
                    wBuf_STR += ",''"
                    wBuf_STR += ",''"
                    wBuf_STR += ",''"
                    wBuf_STR += ",''"
                    wBuf_STR += ",''"
                    wBuf_STR += ")"

                    wCMD.CommandText = wBuf_STR
                    wCMD.ExecuteNonQuery()

                End If

                wStr1 = wStreamReader.ReadLine()
                ' The counter shows rows staged so far, for example 1234 as "1,234件". Refresh
                ' repaints it while this loop holds the UI thread.
                TxFileCount3.Text = Format(ix, "#,##0") & "件"
                TxFileCount3.Refresh()

            Loop

            ' The master is emptied only now that every line stands in the work table, so a line that
            ' fails to parse leaves the old entries. It is refilled only from this file's distinct
            ' summaries, so entries absent from the file are gone after the import.
            wCMD.CommandText = "DELETE * FROM 摘要マスタ"
            wCMD.ExecuteNonQuery()

            ' ix restarts so that summary codes run 1, 2, 3 in query order.
            ix = 0
            ' Rows group by F18, the CSV's 18th column, with one row per distinct value. They are
            ' ordered by each group's greatest F05. The summary whose latest F05 sorts highest
            ' gets code 1. A blank 18th column was staged as "0", which is not null and so becomes
            ' an entry.
            wBuf_STR = "SELECT "
            wBuf_STR += "Max(F05) AS 直近入力日,"
            wBuf_STR += "F18      AS 摘要 "
            wBuf_STR += "FROM CSV_Import_WKTable "
            wBuf_STR += "GROUP  BY F18 "
            wBuf_STR += "HAVING    F18 Is Not Null "
            wBuf_STR += "ORDER BY Max(F05) DESC"
            wCMD.CommandText = wBuf_STR
            Dim wDR As OleDbDataReader = wCMD.ExecuteReader()

            ' When the file had no data rows, the master is left empty.
            If wDR.HasRows() Then
                Do While wDR.Read()
                    ix += 1
                    wBuf_STR = ""
                    wBuf_STR += "INSERT INTO [摘要マスタ] "
                    wBuf_STR += "("
                    wBuf_STR += "[摘要コード],[摘要]"
                    wBuf_STR += ") "
                    wBuf_STR += "VALUES "
                    wBuf_STR += "("
                    ' The code is the running ix. The summary text has its single quotes doubled,
                    ' like the staging inserts.
                    wBuf_STR += ix & ",'" & Replace(wDR("摘要").ToString, "'", "''") & "'"
                    wBuf_STR += ")"
                    ' A new command runs each insert on the same connection. wDR keeps reading
                    ' from the reader of the earlier command object.
                    wCMD = New OleDbCommand(wBuf_STR, wCN)
                    wCMD.ExecuteNonQuery()

                Loop
            End If

            ' The reader is closed before its connection.
            wDR.Close()
            wStreamReader.Close()
            wCN.Close()

            ' The status and counter are updated only on success. The file-not-found branch below
            ' writes the failure status.
            TxFileCpyMsg3.Text = "取込処理 終了"
            TxFileCount3.Refresh()
            Return True

        Catch ex As System.IO.DriveNotFoundException ' ドライブが無かった場合のエラーをキャッチ   
            MsgBox(TxFilePath.Text & vbLf & vbLf & "ドライブが見つかりませんでした。", MsgBoxStyle.Information, "確認")
            Return False
        Catch ex As System.IO.DirectoryNotFoundException ' ディレクトリが無かった場合のエラーをキャッチ   
            MsgBox(TxFilePath.Text & vbLf & vbLf & "ディレクトリが見つかりませんでした。", MsgBoxStyle.Information, "確認")
            Return False
        Catch ex As System.IO.FileNotFoundException ' ファイルが無かった場合のエラーをキャッチ   
            MsgBox(TxFilePath.Text & TxFileName3.Text & vbLf & vbLf & "ファイルが見つかりませんでした。", MsgBoxStyle.Information, "確認")
            TxFileCpyMsg3.Text = "取込処理 失敗"
            TxFileCount3.Refresh()
            Return False

        End Try
    End Function
    ''' <summary>
    ''' Opens its own connection to a fixed Access file through the Jet 4.0 OLE DB provider, not the
    ''' shared mdl_conn, then drops the named table. The table name is appended to DROP TABLE as
    ''' given. Returns True unless one of the two caught exceptions occurs.
    ''' </summary>
    Private Function fncTable削除(ByVal wTable As String) As Boolean

        Try
            ' Setting the result first makes every path that reaches End Function return True.
            fncTable削除 = True

            Dim strSQL As String

            strSQL = ""
            strSQL += "Provider=""Microsoft.Jet.OLEDB.4.0"";"
            strSQL += "Data Source=""D:\スクールプロ会計\Kaikei.mdb"";"

            Dim wCN As New OleDbConnection
            wCN.ConnectionString = strSQL
            wCN.Open()


            Dim wCMD As New OleDbCommand
            wCMD.Connection = wCN
            strSQL = "DROP TABLE " & wTable
            wCMD.CommandText = strSQL
            wCMD.ExecuteNonQuery()
        Catch ex As System.InvalidOperationException
            MsgBox(vbLf & vbLf & "Tableが見つかりませんでした。", MsgBoxStyle.Information, "確認")
            Return False
        Catch ex As System.IO.FileNotFoundException ' ファイルが無かった場合のエラーをキャッチ  
            MsgBox(TxFilePath.Text & TxFileName1.Text & vbLf & vbLf & "ファイルが見つかりませんでした。", MsgBoxStyle.Information, "確認")
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Closes the form. F1 in the key handler below calls the same handler.
    ''' </summary>
    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' A non-numeric year blocks the import and puts focus back on the year box. Cancelling the
    ''' dialog runs nothing.
    ''' </summary>
    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        If Not IsNumeric(txt取込年度.Text) Then
            MessageBox.Show("年度を入力してください")
            txt取込年度.Select()
            Return
        End If

        If MsgBox("桐のマスタＣＳＶを取り込みます。" & vbLf & vbLf & vbLf & "よろしいですか？", _
            MsgBoxStyle.Information + MsgBoxStyle.OkCancel, "確認") = MsgBoxResult.Ok Then
            処理開始()
            MessageBox.Show("取込処理が終了しました。" & vbCrLf & "会計名マスタを確認し、同一通帳管理を設定してください。", "終了")
        End If
    End Sub
End Class
Partial Public Class TLfrmMasterCsvInput
    ''' <summary>
    ''' チェックした行の取込を実行する（３行目：摘要マスタ、７行目：決裁者マスタ）
    ''' </summary>
    Private Sub 処理開始()
        ' The summary import always runs before the Komok500 one. Their results are ignored, but
        ' an exception from the first stops the second.
        If CheckBox3.Checked Then Kakn500tbl_インポート()
        If CheckBox7.Checked Then Komok500tbl_インポート()
    End Sub

    ''' <summary>
    ''' The year starts from mdl_nendo, and the folder starts as the program's folder with a
    ''' separator appended.
    ''' </summary>
    Private Sub TLfrmMasterCsvInput_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txt取込年度.Text = mdl_nendo
        TxFilePath.Text = Application.StartupPath & Path.DirectorySeparatorChar
        For Each c As Control In GroupBox2.Controls
            If c.Name.StartsWith("TxFile") Then c.Text = ""
        Next
        ' File names are set after the clearing loop because their control names start with
        ' "TxFile" and would otherwise be blanked.
        TxFileName3.Text = "Kakn500.csv"
        TxFileName7.Text = "Komok500.csv"
    End Sub

    ''' <summary>
    ''' 参照：フォルダを選び、そこにファイルがある行をチェックする
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Trimming and then adding one separator guarantees exactly one at the end. For example,
        ' D:\data becomes D:\data\, and a root such as C:\ stays C:\. Each checkbox is ticked only
        ' if its file exists in the chosen folder.
        If FolderBrowserDialog1.ShowDialog(Me) = DialogResult.OK Then
            TxFilePath.Text = FolderBrowserDialog1.SelectedPath.TrimEnd(Path.DirectorySeparatorChar) & Path.DirectorySeparatorChar
            CheckBox3.Checked = File.Exists(TxFilePath.Text & TxFileName3.Text)
            CheckBox7.Checked = File.Exists(TxFilePath.Text & TxFileName7.Text)
        End If
    End Sub

    ''' <summary>
    ''' F12 selects Button12 and runs its handler, so the year check and confirmation still apply.
    ''' </summary>
    Private Sub TLfrmMasterCsvInput_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F1
                Button15_Click(Me, Nothing)
            Case Keys.F12
                Button12.Select()
                Button12_Click(Me, Nothing)
        End Select
    End Sub
End Class
