' Prints the advance-payment settlement report from a caller-supplied table and keeps the school
' header data in the 基本情報 table. On load it reads six approver names from the 書式決裁者マスタ row with
' 区分=7 into fields, and fills the three text boxes from the 基本情報 row with SEQ=1. The print button
' passes the table plus the text box values and approver names to the layout, shows a preview, and
' then saves the text boxes back to the SEQ=1 row. AllPrintTbl must be set before printing, and
' Load must run first so that the approver fields are filled.
Option Explicit On

Imports System.Runtime.InteropServices      'ＣＯＭインターオプレースを扱うのに必要
Imports System.Data.SqlClient               'ＳＱＬ関連
Imports System.IO
Imports jp.co.systembase.report.renderer.gdi.viewer
Imports jp.co.systembase.report

Public Class frmPrnZento

    ''' <summary>
    ''' Backing field for AllPrintTbl, which is the only data source given to report.Fill.
    ''' </summary>
    Private _allPrintTbl As System.Data.DataTable
    ' 印刷帳票表データ
    Public Property AllPrintTbl() As System.Data.DataTable
        Get
            AllPrintTbl = _allPrintTbl
        End Get
        Set
            _allPrintTbl = Value
        End Set
    End Property

    Dim a As Integer
    Dim wdb As clsDB
    Dim wTable As New DataTable
    Dim sqlstr As String
    ''' <summary>
    ''' Set only in Load from the first master row, and left Nothing when no row with 区分=7 exists.
    ''' </summary>
    Dim StrKessai1 As String
    Dim StrKessai2 As String
    Dim StrKessai3 As String
    Dim StrKessai4 As String
    Dim StrKessai5 As String
    Dim StrKessai6 As String

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click

        Try
            ' The layout is read as JSON from the report folder under mdl_AppPath.
            Dim rptFile As String = IO.Path.Combine(mdl_AppPath, "report", "資金前渡精算書.rrpt")
            Dim report As New Report(jp.co.systembase.json.Json.Read(rptFile))

            '印刷情報をデ－タソースに設定する。
            report.Fill(New jp.co.systembase.report.data.ReportDataSource(_allPrintTbl))
            ' These global values supply header text and approver names that are not columns of
            ' the print table.
            report.GlobalScope.Add("SchoolName", txt学校名.Text.Trim)
            report.GlobalScope.Add("JimuchoName", txt事務長名.Text.Trim)
            report.GlobalScope.Add("Kessai1", StrKessai1)
            report.GlobalScope.Add("Kessai2", StrKessai2)
            report.GlobalScope.Add("Kessai3", StrKessai3)
            report.GlobalScope.Add("Kessai4", StrKessai4)
            report.GlobalScope.Add("Kessai5", StrKessai5)
            report.GlobalScope.Add("Kessai6", StrKessai6)

            ' Pages are laid out once, and the printer and the preview share them.
            Dim pages As ReportPages = report.GetPages

            Dim printer As New jp.co.systembase.report.renderer.gdi.Printer(pages)
            printer.PrintDialog.UseEXDialog = False

            '★rrpt形式
            Dim prvFrm As New jp.co.systembase.report.renderer.gdi.FmPrintPreview(printer)
            prvFrm.StartUpZoomFit = True
            ' ShowDialog blocks, so the database save runs only after the preview closes, whether
            ' or not anything was printed.
            prvFrm.ShowDialog()
            prvFrm.Dispose()


            '基本情報を更新する処理
            Using cnn As New System.Data.OleDb.OleDbConnection
                Using cmd As New System.Data.OleDb.OleDbCommand
                    cnn.ConnectionString = mdl_conn
                    cnn.Open()

                    sqlstr = "select * from 基本情報 where SEQ=1"
                    cmd.Connection = cnn
                    cmd.CommandText = sqlstr
                    Dim intc As Boolean = False
                    '基本情報のレコードが存在するか確認する。
                    Using dr As OleDb.OleDbDataReader = cmd.ExecuteReader()
                        ' If there is no SEQ=1 row, one is inserted with only SEQ so that the
                        ' following UPDATE has a row to change. Without it, the update would
                        ' affect zero rows and the edits would be lost.
                        If dr.HasRows Then
                            intc = True
                        Else
                            intc = False
                        End If
                    End Using
                    If intc = False Then
                        sqlstr = "insert into 基本情報 (SEQ) values (1)"
                        cmd.Connection = cnn
                        cmd.CommandText = sqlstr
                        cmd.ExecuteNonQuery()
                    End If

                End Using
            End Using

            Using cnn As New System.Data.OleDb.OleDbConnection
                Using cmd As New System.Data.OleDb.OleDbCommand
                    cnn.ConnectionString = mdl_conn
                    cnn.Open()

                    ' OleDb binds the ? placeholders by position, so the AddWithValue calls must
                    ' stay in the same column order. Single quotes are replaced by the full-width
                    ' form before saving.
                    sqlstr = "update 基本情報 set"
                    sqlstr += " 学校名=?"
                    sqlstr += ",学校長氏名=?"
                    sqlstr += ",事務長氏名=?"
                    sqlstr += " where SEQ=1"
                    cmd.Connection = cnn
                    cmd.CommandText = sqlstr
                    cmd.Parameters.AddWithValue("@学校名", txt学校名.Text.Trim.Replace("'", "’"))
                    cmd.Parameters.AddWithValue("@学校長氏名", txt学校長名.Text.Trim.Replace("'", "’"))
                    cmd.Parameters.AddWithValue("@事務長氏名", txt事務長名.Text.Trim.Replace("'", "’"))
                    cmd.ExecuteNonQuery()

                End Using
            End Using



        Catch ex As Exception

            ' Any failure in the layout, the preview or either database step lands here. The form
            ' then closes anyway, and any steps after the failing one are skipped.
            MessageBox.Show(ex.Message, "印刷処理でエラー")
        End Try

        Me.Close()
    End Sub

    Private Sub frmPrnZento_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Cleared first so the boxes stay blank when there is no SEQ=1 row or the read fails.
        txt学校名.Text = ""
        txt学校長名.Text = ""
        txt事務長名.Text = ""
        Try
            Using cnn As New System.Data.OleDb.OleDbConnection
                sqlstr = "select * from 書式決裁者マスタ where 区分=7"
                wdb = New clsDB(sqlstr)

                cnn.ConnectionString = mdl_conn
                ' The one connection from the Using block is given to both clsDB reads.
                wdb.pConn = cnn
                wdb.read()
                'テーブルから書式決裁者マスタ索引対象取得
                If wdb.pTable.Rows.Count > 0 Then
                    StrKessai1 = wdb.pTable.Rows(0).Item("決裁者１").ToString
                    StrKessai2 = wdb.pTable.Rows(0).Item("決裁者２").ToString
                    StrKessai3 = wdb.pTable.Rows(0).Item("決裁者３").ToString
                    StrKessai4 = wdb.pTable.Rows(0).Item("決裁者４").ToString
                    StrKessai5 = wdb.pTable.Rows(0).Item("決裁者５").ToString
                    StrKessai6 = wdb.pTable.Rows(0).Item("決裁者６").ToString
                End If


                sqlstr = "select * from 基本情報 where SEQ=1"
                wdb = New clsDB(sqlstr)


                cnn.ConnectionString = mdl_conn
                wdb.pConn = cnn
                wdb.read()
                wTable = wdb.pTable
                '基本情報データから学校情報を取得し表示する。
                If wTable.Rows.Count > 0 Then
                    ' Only the first matching row is shown. A DBNull column becomes an empty
                    ' string through ToString.
                    txt学校名.Text = wTable.Rows(0).Item("学校名").ToString.Trim
                    txt学校長名.Text = wTable.Rows(0).Item("学校長氏名").ToString.Trim
                    txt事務長名.Text = wTable.Rows(0).Item("事務長氏名").ToString.Trim
                End If
            End Using

        Catch ex As Exception
            MessageBox.Show(ex.Message, "基本情報の読込")
        End Try

    End Sub

End Class
