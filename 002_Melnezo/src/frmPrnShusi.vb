''' <summary>
''' Prints the DataTable a caller places in AllPrintTbl before clicking Button1. Button1 reads a
''' JSON report definition from the report folder under mdl_AppPath, fills it from that table, and
''' builds pages. It then opens a modal print preview sized to fit the window. Any exception is
''' shown as a message. The form closes afterwards either way, while Button2 only closes it.
''' </summary>
Public Class frmPrnShusi

    '表示すべきデータを受け取る変数・プロパティ
    Private _allPrintTbl As DataTable
    Public Property AllPrintTbl() As DataTable
        Get
            Return Me._allPrintTbl
        End Get
        Set(ByVal value As DataTable)
            Me._allPrintTbl = value
        End Set
    End Property

    Private pageNumber As Integer

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Try
            Dim ReportDef As String

            ReportDef = System.IO.Path.Combine(mdl_AppPath, "report", "収支・予算額一覧.rrpt")

            Dim sp As jp.co.systembase.report.ReportPages
            Dim report As jp.co.systembase.report.Report

            report = New jp.co.systembase.report.Report(jp.co.systembase.json.Json.Read(ReportDef))
            report.Fill(New jp.co.systembase.report.data.ReportDataSource(_allPrintTbl))
            sp = report.GetPages()

            Dim p As jp.co.systembase.report.renderer.gdi.Printer
            p = New jp.co.systembase.report.renderer.gdi.Printer(sp)
            p.PrintDialog.UseEXDialog = False

            Dim f As jp.co.systembase.report.renderer.gdi.FmPrintPreview
            f = New jp.co.systembase.report.renderer.gdi.FmPrintPreview(p)
            f.StartUpZoomFit = True
            f.ShowDialog()
            f.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "印刷処理でエラー")

        End Try
        Me.Close()

    End Sub


End Class
