' Stand-in for the report library the program prints with (namespaces jp.co.systembase.json / .report), written from the
' program's own calls to it; it is not that library and reads none of its files. A template (.rrpt) here is plain JSON:
'   {"title": "...", "landscape": false, "rowsPerPage": 20, "breakOn": "column (optional: new page when its value changes)",
'    "globals": [{"name": "GlobalScope key", "label": "..."}],
'    "columns": [{"name": "DataTable column", "label": "...", "width": 2, "format": "#,##0", "right": true}]}
' Report cuts the filled rows into pages; Printer and FmPrintPreview draw them with System.Drawing through a PrintDocument.
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.IO
Imports System.Runtime.Serialization
Imports System.Runtime.Serialization.Json
Imports System.Windows.Forms

Namespace jp.co.systembase.json
    Public Class Json
        ''' <summary>Reads a .rrpt template (UTF-8 JSON).</summary>
        Public Shared Function Read(ByVal path As String) As Global.jp.co.systembase.report.ReportTemplate
            Using s As Stream = File.OpenRead(path)
                Dim ser As New DataContractJsonSerializer(GetType(Global.jp.co.systembase.report.ReportTemplate))
                Return CType(ser.ReadObject(s), Global.jp.co.systembase.report.ReportTemplate)
            End Using
        End Function
    End Class
End Namespace

Namespace jp.co.systembase.report.data
    Public Class ReportDataSource
        Friend ReadOnly Table As DataTable
        Public Sub New(ByVal table As DataTable)
            Me.Table = table
        End Sub
    End Class
End Namespace

Namespace jp.co.systembase.report
    <DataContract> Public Class ReportTemplate
        <DataMember(Name:="title")> Friend Title As String
        <DataMember(Name:="landscape")> Friend Landscape As Boolean
        <DataMember(Name:="rowsPerPage")> Friend RowsPerPage As Integer
        <DataMember(Name:="breakOn")> Friend BreakOn As String
        <DataMember(Name:="globals")> Friend Globals As ReportField()
        <DataMember(Name:="columns")> Friend Columns As ReportField()
    End Class

    <DataContract> Public Class ReportField
        <DataMember(Name:="name")> Friend Name As String
        <DataMember(Name:="label")> Friend Label As String
        <DataMember(Name:="width")> Friend Width As Single
        <DataMember(Name:="format")> Friend Format As String
        <DataMember(Name:="right")> Friend Right As Boolean
    End Class

    Public Class Report
        Public ReadOnly GlobalScope As New Dictionary(Of String, Object)
        Private ReadOnly _t As ReportTemplate
        Private _table As DataTable

        Public Sub New(ByVal desc As ReportTemplate)
            _t = desc
        End Sub

        Public Sub Fill(ByVal source As data.ReportDataSource)
            _table = source.Table
        End Sub

        ''' <summary>One page per rowsPerPage rows (and at each change of breakOn); at least one page.</summary>
        Public Function GetPages() As ReportPages
            Dim cols As ReportField() = If(_t.Columns, New ReportField() {})
            For Each c As ReportField In cols
                If Not _table.Columns.Contains(c.Name) Then Throw New ArgumentException("The data has no column " & c.Name & ".")
            Next
            Dim header As New List(Of String)
            For Each g As ReportField In If(_t.Globals, New ReportField() {})
                Dim v As Object = Nothing
                GlobalScope.TryGetValue(g.Name, v)
                header.Add(g.Label & "　" & Text(v, g.Format))
            Next
            Dim pages As New ReportPages(_t)
            Dim page As ReportPage = Nothing
            Dim last As Object = Nothing
            For Each row As DataRow In _table.Rows
                Dim broken As Boolean = Not String.IsNullOrEmpty(_t.BreakOn) AndAlso page IsNot Nothing AndAlso
                    Not Object.Equals(row(_t.BreakOn), last)
                If page Is Nothing OrElse broken OrElse (_t.RowsPerPage > 0 AndAlso page.Rows.Count >= _t.RowsPerPage) Then
                    page = New ReportPage(header)
                    pages.Add(page)
                End If
                If Not String.IsNullOrEmpty(_t.BreakOn) Then last = row(_t.BreakOn)
                page.Rows.Add(Array.ConvertAll(cols, Function(c) Text(row(c.Name), c.Format)))
            Next
            If pages.Count = 0 Then pages.Add(New ReportPage(header))
            Return pages
        End Function

        Private Shared Function Text(ByVal v As Object, ByVal format As String) As String
            If v Is Nothing OrElse IsDBNull(v) Then Return ""
            If Not String.IsNullOrEmpty(format) AndAlso TypeOf v Is IFormattable Then Return CType(v, IFormattable).ToString(format, Nothing)
            If TypeOf v Is Date Then Return CDate(v).ToString("yyyy/MM/dd")
            Return v.ToString()
        End Function
    End Class

    ''' <summary>The pages of a filled report, in print order.</summary>
    Public Class ReportPages
        Inherits List(Of ReportPage)
        Friend ReadOnly Template As ReportTemplate
        Friend Sub New(ByVal template As ReportTemplate)
            Me.Template = template
        End Sub
    End Class

    ''' <summary>One page: the "label value" texts of the template's globals, and the cell texts of its rows.</summary>
    Public Class ReportPage
        Public ReadOnly Header As List(Of String)
        Public ReadOnly Rows As New List(Of String())
        Friend Sub New(ByVal header As List(Of String))
            Me.Header = header
        End Sub
    End Class
End Namespace

Namespace jp.co.systembase.report.renderer.gdi
    Public Class Printer
        Public ReadOnly PrintDialog As New System.Windows.Forms.PrintDialog()
        Friend ReadOnly Pages As ReportPages
        Friend ReadOnly Document As New PrintDocument()
        Private _next As Integer

        Public Sub New(ByVal pages As ReportPages)
            Me.Pages = pages
            Document.DocumentName = pages.Template.Title
            PrintDialog.Document = Document
            AddHandler Document.BeginPrint, Sub() _next = 0
            AddHandler Document.QueryPageSettings, AddressOf QueryPageSettings
            AddHandler Document.PrintPage, AddressOf PrintPage
        End Sub

        Private Sub QueryPageSettings(ByVal sender As Object, ByVal e As QueryPageSettingsEventArgs)
            For Each ps As PaperSize In e.PageSettings.PrinterSettings.PaperSizes
                If ps.Kind = PaperKind.A4 Then e.PageSettings.PaperSize = ps
            Next
        End Sub

        ''' <summary>A landscape template is drawn turned on the portrait sheet: Mono's preview and print ignore
        ''' PageSettings.Landscape. Text is drawn at points, not in rectangles, and a print (not the preview) in units of a
        ''' point: Mono's print drops text given a rectangle and misplaces text in its default units.</summary>
        Private Sub PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs)
            Dim c As Single = 1 ' page units per 1/100 inch
            If Not Document.PrintController.IsPreview Then e.Graphics.PageUnit = GraphicsUnit.Point : c = 0.72F
            Dim m As Single = e.MarginBounds.Left * c, pw As Single = e.PageBounds.Width * c, ph As Single = e.PageBounds.Height * c
            Dim r As New RectangleF(m, m, pw - 2 * m, ph - 2 * m)
            If Pages.Template.Landscape Then
                e.Graphics.TranslateTransform(pw, 0)
                e.Graphics.RotateTransform(90)
                r = New RectangleF(m, m, ph - 2 * m, pw - 2 * m)
            End If
            Draw(e.Graphics, r, _next, c)
            _next += 1
            e.HasMorePages = _next < Pages.Count
        End Sub

        ''' <summary>Draws page i in r, c page units to 1/100 inch: title and page number, the globals, then the table.</summary>
        Private Sub Draw(ByVal g As Graphics, ByVal r As RectangleF, ByVal i As Integer, ByVal c As Single)
            Dim t As ReportTemplate = Pages.Template
            Dim page As ReportPage = Pages(i)
            Dim cols As ReportField() = If(t.Columns, New ReportField() {})
            Dim top As Single = r.Top + 40 * c
            Using titleFont As New Font("MS Gothic", 14, FontStyle.Bold), small As New Font("MS Gothic", 9)
                Put(g, t.Title, titleFont, r.Left + r.Width / 2, r.Top + 15 * c, StringAlignment.Center)
                Put(g, (i + 1) & " / " & Pages.Count, small, r.Right, r.Top + 15 * c, StringAlignment.Far)
                Dim line As String = ""
                For Each item As String In page.Header
                    If line <> "" AndAlso g.MeasureString(line & "　　" & item, small).Width > r.Width Then
                        Put(g, line, small, r.Left, top, StringAlignment.Near)
                        top += 20 * c
                        line = ""
                    End If
                    line &= If(line = "", "", "　　") & item
                Next
                If line <> "" Then Put(g, line, small, r.Left, top, StringAlignment.Near) : top += 30 * c
            End Using
            If cols.Length = 0 Then Return
            Dim lines As Integer = Math.Max(If(t.RowsPerPage > 0, t.RowsPerPage, page.Rows.Count), 1) + 1
            Dim h As Single = Math.Min((r.Bottom - top) / lines, 40 * c)
            Dim total As Single = cols.Sum(Function(f) If(f.Width > 0, f.Width, 1))
            Using font As New Font("MS Gothic", Math.Min(10, h / c * 0.72F * 0.6F))
                For row As Integer = 0 To page.Rows.Count
                    Dim x As Single = r.Left, y As Single = top + row * h
                    For j As Integer = 0 To cols.Length - 1
                        Dim w As Single = r.Width * If(cols(j).Width > 0, cols(j).Width, 1) / total
                        If row = 0 Then g.FillRectangle(Brushes.Gainsboro, x, y, w, h)
                        g.DrawRectangle(Pens.Black, x, y, w, h)
                        Dim s As String = If(row = 0, cols(j).Label, page.Rows(row - 1)(j))
                        Do While s.Length > 0 AndAlso g.MeasureString(s, font).Width > w - 5 * c
                            s = s.Substring(0, s.Length - 1)
                        Loop
                        If row = 0 Then
                            Put(g, s, font, x + w / 2, y + h / 2, StringAlignment.Center)
                        ElseIf cols(j).Right Then
                            Put(g, s, font, x + w - 4 * c, y + h / 2, StringAlignment.Far)
                        Else
                            Put(g, s, font, x + 2 * c, y + h / 2, StringAlignment.Near)
                        End If
                        x += w
                    Next
                Next
            End Using
        End Sub

        ''' <summary>Draws s with its vertical middle at y, starting at, centred on, or ending at x.</summary>
        Private Shared Sub Put(ByVal g As Graphics, ByVal s As String, ByVal font As Font, ByVal x As Single, ByVal y As Single, ByVal align As StringAlignment)
            Using f As New StringFormat With {.Alignment = align, .LineAlignment = StringAlignment.Center}
                g.DrawString(s, font, Brushes.Black, x, y, f)
            End Using
        End Sub
    End Class

    ''' <summary>Preview window: the pages on a PrintPreviewControl, with print (through Printer.PrintDialog), page and close buttons.</summary>
    Public Class FmPrintPreview
        Inherits Form
        Public StartUpZoomFit As Boolean
        Private ReadOnly _printer As Printer
        Private ReadOnly _view As New PrintPreviewControl With {.Dock = DockStyle.Fill}

        Public Sub New(ByVal printer As Printer)
            _printer = printer
            Text = "印刷プレビュー　" & printer.Document.DocumentName
            StartPosition = FormStartPosition.Manual
            Bounds = Screen.PrimaryScreen.WorkingArea
            Dim bar As New FlowLayoutPanel With {.Dock = DockStyle.Top, .Height = 34}
            AddButton(bar, "印刷", Sub() PrintOut())
            AddButton(bar, "前頁", Sub() _view.StartPage = Math.Max(0, _view.StartPage - 1))
            AddButton(bar, "次頁", Sub() _view.StartPage = Math.Min(_printer.Pages.Count - 1, _view.StartPage + 1))
            AddButton(bar, "閉じる", Sub() Close())
            Controls.Add(_view)
            Controls.Add(bar)
        End Sub

        Private Shared Sub AddButton(ByVal bar As Control, ByVal caption As String, ByVal click As Action)
            Dim b As New Button With {.Text = caption, .Width = 80}
            AddHandler b.Click, Sub() click()
            bar.Controls.Add(b)
        End Sub

        Protected Overrides Sub OnLoad(ByVal e As EventArgs)
            _view.AutoZoom = StartUpZoomFit
            If Not StartUpZoomFit Then _view.Zoom = 1
            _view.Document = _printer.Document
            MyBase.OnLoad(e)
        End Sub

        Private Sub PrintOut()
            If _printer.PrintDialog.ShowDialog(Me) <> DialogResult.OK Then Return
            _printer.Document.PrintController = New StandardPrintController() ' Mono's preview leaves its own controller set
            _printer.Document.Print()
        End Sub
    End Class
End Namespace
