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
            AddHandler Document.BeginPrint, AddressOf BeginPrint
            AddHandler Document.PrintPage, AddressOf PrintPage
        End Sub

        Private Sub BeginPrint(ByVal sender As Object, ByVal e As PrintEventArgs)
            _next = 0
            Document.DefaultPageSettings.Landscape = Pages.Template.Landscape
            For Each ps As PaperSize In Document.PrinterSettings.PaperSizes
                If ps.Kind = PaperKind.A4 Then Document.DefaultPageSettings.PaperSize = ps
            Next
        End Sub

        Private Sub PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs)
            Draw(e.Graphics, e.MarginBounds, _next)
            _next += 1
            e.HasMorePages = _next < Pages.Count
        End Sub

        ''' <summary>Draws page i in r (units of 1/100 inch): title and page number, the globals, then the table.</summary>
        Private Sub Draw(ByVal g As Graphics, ByVal r As Rectangle, ByVal i As Integer)
            Dim t As ReportTemplate = Pages.Template
            Dim page As ReportPage = Pages(i)
            Dim cols As ReportField() = If(t.Columns, New ReportField() {})
            Dim left As New StringFormat With {.LineAlignment = StringAlignment.Center, .Trimming = StringTrimming.Character}
            Dim right As New StringFormat(left) With {.Alignment = StringAlignment.Far}
            Dim center As New StringFormat(left) With {.Alignment = StringAlignment.Center}
            Using titleFont As New Font("MS Gothic", 14, FontStyle.Bold), small As New Font("MS Gothic", 9)
                g.DrawString(t.Title, titleFont, Brushes.Black, New RectangleF(r.Left, r.Top, r.Width, 30), center)
                g.DrawString((i + 1) & " / " & Pages.Count, small, Brushes.Black, New RectangleF(r.Left, r.Top, r.Width, 30), right)
                g.DrawString(String.Join("　　", page.Header), small, Brushes.Black, New RectangleF(r.Left, r.Top + 35, r.Width, 40))
            End Using
            If cols.Length = 0 Then Return
            Dim top As Single = r.Top + If(page.Header.Count > 0, 80, 40)
            Dim lines As Integer = Math.Max(If(t.RowsPerPage > 0, t.RowsPerPage, page.Rows.Count), 1) + 1
            Dim h As Single = Math.Min((r.Bottom - top) / lines, 40)
            Dim total As Single = cols.Sum(Function(c) If(c.Width > 0, c.Width, 1))
            Using font As New Font("MS Gothic", Math.Min(10, h * 0.72F * 0.6F))
                For line As Integer = 0 To page.Rows.Count
                    Dim x As Single = r.Left
                    For j As Integer = 0 To cols.Length - 1
                        Dim w As Single = r.Width * If(cols(j).Width > 0, cols(j).Width, 1) / total
                        Dim cell As New RectangleF(x, top + line * h, w, h)
                        If line = 0 Then g.FillRectangle(Brushes.Gainsboro, cell)
                        g.DrawRectangle(Pens.Black, cell.X, cell.Y, cell.Width, cell.Height)
                        Dim s As String = If(line = 0, cols(j).Label, page.Rows(line - 1)(j))
                        g.DrawString(s, font, Brushes.Black, RectangleF.Inflate(cell, -3, 0),
                                     If(line = 0, center, If(cols(j).Right, right, left)))
                        x += w
                    Next
                Next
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
            Size = New Size(900, 750)
            StartPosition = FormStartPosition.CenterScreen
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
            If _printer.PrintDialog.ShowDialog(Me) = DialogResult.OK Then _printer.Document.Print()
        End Sub
    End Class
End Namespace
