''' <summary>
''' Shows the table passed in through pDt in a grid, binding grid columns to table columns by
''' position. Set pDt before the form loads, because Load reads it directly.
''' </summary>
Public Class frmKaikeiM2
    Private wTableDo As DataTable
    Public Property pDt As DataTable
        Get
            Return wTableDo
        End Get
        Set(value As DataTable)
            wTableDo = value
        End Set
    End Property

    Private Sub frmKaikeiM2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The loop stops at Count - 2, so the table's last column gets no name or font; with five
        ' columns, only indexes 0 to 3 are mapped.
        For i As Integer = 0 To wTableDo.Columns.Count - 2
            DgvEx1.Columns(i).DataPropertyName = wTableDo.Columns(i).ColumnName
            DgvEx1.Columns(i).DefaultCellStyle.Font =
                New System.Drawing.Font("ＭＳ ゴシック", 11.0!)
        Next

        DgvEx1.RowHeadersWidth = 30
        ' The source is assigned after the column names are set, so the existing grid columns bind
        ' to those names.
        DgvEx1.DataSource = wTableDo
        DgvEx1.Columns(0).Visible = False
        DgvEx1.Columns(3).Visible = False
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

End Class
