' Lets the user pick a sort order for the caller-supplied wTable, renders it through a report
' definition file into a print preview, then closes the form. wTable must be set before the decide
' button is clicked.
Option Explicit On 

Imports jp.co.systembase.json
Imports jp.co.systembase.report
Imports jp.co.systembase.report.renderer.gdi
Imports jp.co.systembase.report.data
Imports System.IO

Public Class frmNetBankingPrnSetting
    Property wTable As DataTable

    Private Sub frmNetBankingPrnSetting_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub

#Region "キャンセル"

    Private Sub CmdKettei_Click(sender As Object, e As EventArgs) Handles CmdKettei.Click

        '並び順を判定する
        Dim ar As RadioButton = Me.GroupBox1.Controls.OfType(Of RadioButton).SingleOrDefault(Function(rb) rb.Checked)

        ' SingleOrDefault returns Nothing when no radio button in GroupBox1 is checked, so
        ' printing stops here with an error message.
        If ar Is Nothing Then
            MessageBox.Show("並び順がされていません", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim wArn As String = ar.Name

        Dim wdv As New DataView(wTable)

        ' Only rdofurikomisakijyun sorts, by Furikomiyoteibi then shiharaisaki; any other checked
        ' button keeps wTable's row order.
        If wArn = "rdofurikomisakijyun" Then
            wdv.Sort = "Furikomiyoteibi,shiharaisaki"
        End If

        ' ToTable copies the view's rows in their sorted order, because the report data source is
        ' given a table.
        Dim wvtbl As DataTable = wdv.ToTable()

        Try

            Dim wReportpath As String = Path.Combine(mdl_AppPath, "report", "ネットバンキング明細一覧表.rrpt")

            Dim report As New Report(Json.Read(wReportpath))
            report.Fill(New ReportDataSource(wvtbl))

            '----------------------------------------------------
            ' 帳表を印刷する
            '----------------------------------------------------
            Dim pages As ReportPages = report.GetPages()
            Dim printer As Printer = New Printer(pages)
            printer.PrintDialog.UseEXDialog = False

            ' プレビューを表示する。
            Using fm As FmPrintPreview = New FmPrintPreview(printer)
                fm.StartUpZoomFit = True

                fm.ShowDialog()
            End Using

        Catch ex As Exception

            MessageBox.Show(ex.Message, "印刷処理でエラー")

        End Try

        ' Close runs whether printing succeeded or failed, so a print error only produces a
        ' message.
        Me.Close()

    End Sub

    Private Sub CmdEnd_Click(sender As Object, e As EventArgs) Handles CmdEnd.Click
        Me.Close()
    End Sub
#End Region
End Class
