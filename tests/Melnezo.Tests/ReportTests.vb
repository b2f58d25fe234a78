Imports jp.co.systembase.json
Imports jp.co.systembase.report
Imports jp.co.systembase.report.data

''' <summary>
''' Report prints build their pages from the data through the program's own templates (report\*.rrpt beside the
''' program) and the report stand-in, the way the print screens call it, without opening the preview.
''' </summary>
Public Class ReportTests

    Private Shared Function Fill(template As String, table As DataTable) As Report
        Dim report As New Report(Json.Read(Path.Combine(mdl_AppPath, "report", template)))
        report.Fill(New ReportDataSource(table))
        Return report
    End Function

    <Fact>
    Public Sub IndexLabels_FortyTwoToASheet()
        ' frmPrnKaikeiM hands No and Name.
        Dim t As New DataTable
        t.Columns.Add("No") : t.Columns.Add("Name")
        For i = 1 To 50 : t.Rows.Add(i, "会計" & i) : Next
        Dim pages = Fill("インデックス（A4横）.rrpt", t).GetPages()
        Assert.Equal(2, pages.Count)
        Assert.Equal(42, pages(0).Rows.Count)
        Assert.Equal({"43", "会計43"}, pages(1).Rows(0))
    End Sub

    <Fact>
    Public Sub Zento_ShowsTheRowAndTheGlobalScopeValues()
        ' frmShusiInput3's one-row table for frmPrnZento, and the GlobalScope keys frmPrnZento adds.
        Dim t As New DataTable
        For Each c In {"Nendo", "DenNo", "Kou", "Moku", "Setu"} : t.Columns.Add(c) : Next
        t.Columns.Add("SisyutuYMD", GetType(Date))
        For Each c In {"Tekiyo", "Tekiyo2", "SisyutuKingaku"} : t.Columns.Add(c) : Next
        t.Rows.Add("令和 6", "12", "一般会計", "教材費", "消耗品費", #5/1/2024#, "コピー用紙", "", "12,345")
        Dim report = Fill("資金前渡精算書.rrpt", t)
        report.GlobalScope.Add("SchoolName", "第一中学校")
        report.GlobalScope.Add("Kessai1", Nothing)
        Dim page = report.GetPages().Single()
        Assert.Contains("学校名　第一中学校", page.Header)
        Assert.Equal({"令和 6", "12", "一般会計", "教材費", "消耗品費", "2024/05/01", "コピー用紙", "", "12,345"}, page.Rows(0))
    End Sub
End Class
