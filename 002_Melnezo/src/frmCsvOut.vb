' Exports one of three queries to a CSV file in a folder the user picks. The checked radio button
' chooses both the SQL and the file name. The clsDB object runs the query over a connection built
' from the module connection string, and its pTable supplies the column names and rows. Column
' names become a header line, and every row becomes one line of comma-joined fields. After a
' write, a history entry is recorded, and any exception is shown in a message box.
Imports System.IO
Imports System.Text
Imports System.Data.OleDb

Public Class frmCsvOut
    Private Sub frmCsvOut_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Adds the era and fiscal year from the module values to the third option's label, because
        ' that option exports only that year.
        rdo03.Text &= " (" & mdl_gengo & " " & mdl_nendo & "年度データ)"
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            Using conn As OleDbConnection = New OleDbConnection
                Dim selectSql As String
                conn.ConnectionString = mdl_conn

                selectSql = "select * from"
                Dim csvFileName As String
                If rdo01.Checked Then
                    selectSql &= " 会計科目マスタ order by 年度,会計名コード"
                    csvFileName = "会計科目マスタ"
                ElseIf rdo02.Checked Then
                    selectSql &= " 会計管理 order by 西暦年度,SEQ"
                    csvFileName = "会計管理"
                Else
                    ' The filter year is mdl_nendo plus mdl_西暦開始年, and it is joined into the SQL
                    ' text as a value, not as a parameter.
                    selectSql &= " 会計管理 where 西暦年度=" & (mdl_nendo + mdl_西暦開始年)
                    ' Rows for that year are grouped by 会計名コード, then ordered by 年月日 and SEQ.
                    selectSql &= " order by 西暦年度,会計名コード,年月日,SEQ"
                    csvFileName = "会計管理2"
                End If

                Dim wDB As clsDB = New clsDB(selectSql)
                Dim i As Integer, j As Integer

                wDB.pConn = conn
                wDB.read()
                Dim fbd = New FolderBrowserDialog()
                Dim selFol As String = ""

                fbd.Description = "フォルダを指定してください。"
                fbd.RootFolder = Environment.SpecialFolder.Desktop
                fbd.ShowNewFolderButton = True

                If fbd.ShowDialog(Me) = DialogResult.OK Then
                    selFol = fbd.SelectedPath

                    ' With no rows, no file is created, even though the folder dialog has already
                    ' been shown.
                    If wDB.pTable.Rows.Count > 0 Then
                        ' The False argument overwrites any file of the same name, and the file is
                        ' written in Shift-JIS.
                        Using csv As StreamWriter = New StreamWriter(selFol & Path.DirectorySeparatorChar & csvFileName & ".csv", False, Encoding.GetEncoding("shift_jis"))
                            For i = 0 To wDB.pTable.Rows.Count - 1
                                Dim sLine As String = ""
                                ' The header is written once, just before the first data row, so
                                ' the file never holds a header without data.
                                If i = 0 Then
                                    '見出し
                                    For j = 0 To wDB.pTable.Columns.Count - 1
                                        If sLine = "" Then
                                            sLine = wDB.pTable.Columns(j).ColumnName
                                        Else
                                            sLine &= "," & fncMojiRep(wDB.pTable.Columns(j).ColumnName, ",", ".")
                                        End If
                                    Next
                                    csv.WriteLine(sLine)
                                End If
                                sLine = ""
                                For j = 0 To wDB.pTable.Columns.Count - 1
                                    If j = 0 Then
                                        ' ToString turns DBNull into an empty field, and each
                                        ' value is then passed through fncMojiRep with a comma and
                                        ' a period before joining.
                                        sLine = fncMojiRep(wDB.pTable.Rows(i)(j).ToString(), ",", ".")
                                    Else
                                        sLine &= "," & fncMojiRep(wDB.pTable.Rows(i)(j).ToString(), ",", ".")
                                    End If
                                Next
                                csv.WriteLine(sLine)
                            Next
                            csv.Close()
                        End Using
                        MessageBox.Show("出力しました。(" & csvFileName & ".csv)。エクセルで開けます。")

                        ' The history entry is recorded only after the file has been closed and
                        ' the success message shown.
                        Call sub履歴登録(csvFileName & "をCSVに書出しました", Me.Text)
                    Else
                        MessageBox.Show("出力するデータはありません")
                    End If
                End If

            End Using
        Catch ex As Exception
            ' Any failure in the query, the dialog or the write is reported by its message alone,
            ' and the handler then returns normally.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Close()
    End Sub
End Class
