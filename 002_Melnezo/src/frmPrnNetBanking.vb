''' <summary>
''' Prints a one-day list of transfer data for a chosen source account. On load the form reads the
''' current year's 同一通帳管理 rows and fills CmbKouza with 代表口座 followed by each 項 value.
''' CmdKettei_Click builds WHERE and ORDER BY clauses from the picked date, the account and the
''' checked sort radio button. It hands them to subDataDiplay, which reads 振込データ through clsDB on
''' the shared mdl_connection into wTable, and then feeds that table to a report shown in print
''' preview. Both readers reuse the sqlstr and wdb fields.
''' </summary>
Public Class frmPrnNetBanking
    Dim sqlstr$

    ''' <summary>
    ''' Holds the transfer rows last read by subDataDiplay and is the report's data source; it is
    ''' replaced with an empty table when that read fails.
    ''' </summary>
    Dim wTable As New DataTable
    ''' <summary>
    ''' Holds this year's 同一通帳管理 rows; its 項 column supplies the combo box entries after 代表口座.
    ''' </summary>
    Dim _kaikeiTable As New DataTable

    Private wdb As clsDB

    Private Sub frmPrnNetBanking_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'DB接続
        mdl_connection = New OleDb.OleDbConnection
        mdl_connection.ConnectionString = mdl_conn

        ' Must run before subCombBoxMk so _kaikeiTable is filled; if the read fails the table
        ' stays empty and the combo box offers only 代表口座.
        Call subKaikeiDiplay()

        Dim ar As New ArrayList

        subCombBoxMk(ar, CmbKouza, _kaikeiTable)


    End Sub

    Private Sub subCombBoxMk(ar As ArrayList, cmb As ComboBox, Optional ByVal dt As DataTable = Nothing)
        ' 代表口座 always sits at index 0, so SelectedIndex = 0 below selects it by default;
        ' CmdKettei_Click treats this exact text as a special case.
        ar.Add("代表口座")
        Dim d As String = ""

        If dt IsNot Nothing Then
            For i As Integer = 0 To dt.Rows.Count - 1
                d = dt.Rows(i)("項").ToString
                ar.Add(d)
            Next
        End If


        '配列作成  
        Dim objValue() As Object
        objValue = ar.ToArray()

        '配列をコンボボックスに設定  
        cmb.Items.AddRange(objValue)
        cmb.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' where and orderby are appended verbatim, so each must carry its own leading space and
    ''' keyword, as CmdKettei_Click supplies them.
    ''' </summary>
    Private Sub subDataDiplay(Optional ByVal where$ = "", Optional ByVal orderby$ = "")

        sqlstr = "select * from 振込データ "

        If Not String.IsNullOrWhiteSpace(where) Then
            sqlstr &= where
        End If

        If Not String.IsNullOrWhiteSpace(orderby) Then
            sqlstr &= orderby
        End If

        Try
            wdb = New clsDB(sqlstr)
            wdb.pConn = mdl_connection
            wdb.read()
            wTable = wdb.pTable

        Catch ex As Exception
            MessageBox.Show("エラーが発生しました。" & Environment.NewLine & ex.Message,
            "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
            wTable = New DataTable

        End Try
    End Sub

    Private Sub subKaikeiDiplay()

        ' The year filter is the sum of the two values: with mdl_nendo 5 and mdl_西暦開始年 2018, only
        ' rows with 年度 = 2023 are read.
        Dim nendo As Integer = mdl_nendo + mdl_西暦開始年

        sqlstr = "select * from 同一通帳管理 where 年度 =" & nendo

        sqlstr &= " order by 項１"

        Try
            wdb = New clsDB(sqlstr)
            wdb.pConn = mdl_connection
            wdb.read()
            _kaikeiTable = wdb.pTable

        Catch ex As Exception
            MessageBox.Show("エラーが発生しました。" & Environment.NewLine & ex.Message,
            "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub CmdKettei_Click(sender As System.Object, e As System.EventArgs) Handles CmdKettei.Click
        If String.IsNullOrWhiteSpace(CmbKouza.Text) Then
            MessageBox.Show("振込元口座を選択して下さい", "確認", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If


        'ラジオボタンを取得
        Dim g = GroupBox1.Controls.OfType(Of RadioButton).SingleOrDefault(Function(rb) rb.Checked = True)

        If g Is Nothing Then
            MessageBox.Show("並び順がされていません", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        Dim flag$ = g.Name

        Dim where As New Text.StringBuilder
        where.AppendLine(" where ")

        ' The two bounds select one whole calendar day: for a picked day D, values from D at 00:00
        ' up to but not including D+1 match, so time parts on Furikomiyoteibi still count.
        where.AppendLine(" Furikomiyoteibi >= #" & DateTimePicker1.Value.ToString("yyyy/MM/dd") & "#")
        where.AppendLine(" AND Furikomiyoteibi < #" & DateTimePicker1.Value.AddDays(1).ToString("yyyy/MM/dd") & "#")

        '口座区分が代表口座か
        If CmbKouza.Text = "代表口座" Then

            where.AppendLine(" AND ")

            where.AppendLine(" kouzaKbn = '代表口座'")
        Else


            where.AppendLine(" AND ")

            ' Any other entry compares kou with the chosen 項 text, passed through fncSqlEescape
            ' before it goes into the SQL.
            where.AppendLine(" kou = " & fncSqlEescape(CmbKouza.Text))

        End If


        Dim wherestr$ = where.ToString()

        'ソート順
        Dim orderby As String

        ' This button adds shiharaisaki to the sort, grouping rows by payee within each date and
        ' kou before SEQ and GSEQ.
        If flag = "rdofurikomisakijyun" Then
            orderby = " order by Furikomiyoteibi,kou,shiharaisaki,SEQ,GSEQ"
        Else
            orderby = " order by Furikomiyoteibi,kou,SEQ,GSEQ"
        End If

        ''データ表示
        Call subDataDiplay(wherestr, orderby)

        If wTable.Rows.Count = 0 Then
            MessageBox.Show("振込データがありません。", "振込データ履歴印刷", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If

        '条件内にGSEQが複数あるか
        Dim gseqList = wTable.AsEnumerable.Select(Function(x) x("GSEQ").ToString).Distinct

        If gseqList.Count >= 2 Then
            MessageBox.Show(
            "条件内に複数回に分けて作成された振込データが存在します。" & vbCrLf & vbCrLf &
            "作成回が異なる場合は同じ振込先でも作成回毎に改ページされます。", "確認", MessageBoxButtons.OK, MessageBoxIcon.Question)
        End If

        '印刷
        Try
            ' Any failure in loading the layout, filling the data or showing the preview is
            ' reported in a message box instead of propagating.
            Dim repo As String = IO.Path.Combine(mdl_AppPath, "report", "ネットバンキング明細一覧表.rrpt")
            Dim _report = New jp.co.systembase.report.Report(
                jp.co.systembase.json.Json.Read(repo))
            _report.Fill(New jp.co.systembase.report.data.ReportDataSource(wTable))
            Dim pages = _report.GetPages()

            Dim printer = New jp.co.systembase.report.renderer.gdi.Printer(pages)
            printer.PrintDialog.UseEXDialog = False
            ' Using disposes the preview form once the modal dialog closes.
            Using preview = New jp.co.systembase.report.renderer.gdi.FmPrintPreview(printer)
                preview.StartUpZoomFit = True
                preview.ShowDialog()
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, "印刷処理でエラー")
        End Try

    End Sub

    Private Sub CmdEnd_Click(sender As System.Object, e As System.EventArgs) Handles CmdEnd.Click
        Me.Close()
    End Sub

    Private Sub frmPrnNetBanking_ForeColorChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ForeColorChanged
        If mdl_connection IsNot Nothing AndAlso mdl_connection.State = ConnectionState.Open Then mdl_connection.Close()
    End Sub

End Class
