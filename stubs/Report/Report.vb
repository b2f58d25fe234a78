' Stand-in for the report library jp.co.systembase.report (a renderer): SKELETON, to be filled.
Namespace jp.co.systembase.json
    Public Class Json
        Public Shared Function Read(ByVal path As String) As Object
            Throw New NotImplementedException()
        End Function
    End Class
End Namespace

Namespace jp.co.systembase.report.data
    Public Class ReportDataSource
        Public Sub New(ByVal table As DataTable)
        End Sub
    End Class
End Namespace

Namespace jp.co.systembase.report
    Public Class Report
        Public ReadOnly GlobalScope As New Dictionary(Of String, Object)
        Public Sub New(ByVal desc As Object)
        End Sub
        Public Sub Fill(ByVal source As data.ReportDataSource)
        End Sub
        Public Function GetPages() As ReportPages
            Return New ReportPages()
        End Function
    End Class

    Public Class ReportPages
    End Class
End Namespace

Namespace jp.co.systembase.report.renderer.gdi
    Public Class Printer
        Public ReadOnly PrintDialog As New System.Windows.Forms.PrintDialog()
        Public Sub New(ByVal pages As ReportPages)
        End Sub
    End Class

    Public Class FmPrintPreview
        Inherits System.Windows.Forms.Form
        Public StartUpZoomFit As Boolean
        Public Sub New(ByVal printer As Printer)
        End Sub
    End Class
End Namespace
