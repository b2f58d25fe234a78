''' <summary>
''' A form that shows a DataTable in a grid, either as a read-only check view or as a confirmation
''' dialog. The caller sets wTable and Call_Flag before the form loads. Load then binds the table
''' and picks captions and buttons by Call_Flag. Afterwards the caller reads Cancel_Flag to learn
''' whether the user clicked the apply button.
''' </summary>
Public Class csv_dataview

    Private _Cancel_Flag As String
    Private _datatable As DataTable
    Private _Call_Flag As Integer

    Public Property Cancel_Flag As String
        Get
            Return _Cancel_Flag
        End Get
        Private Set(value As String)
            _Cancel_Flag = value
        End Set
    End Property

    Public Property wTable As DataTable
        Get
            Return _datatable
        End Get
        Set(value As DataTable)
            _datatable = value
        End Set
    End Property

    Public Property Call_Flag As Integer
        Get
            Return _Call_Flag
        End Get
        Set(value As Integer)
            _Call_Flag = value
        End Set
    End Property

	Private Sub csv_dataview_Load(sender As Object, e As EventArgs) Handles MyBase.Load

		'DataGridViewのダブルバッファリングを有効にする
		fncEnableDoubleBuffering(dataGridView1)
		' VirtualMode を使用しない
		' データソースとの関連付け
		dataGridView1.DataSource = _datatable
		' Call_Flag values other than 1 or 2 leave the designer's captions and button visibility
		' unchanged.
		Select Case _Call_Flag
			Case 1
				Me.Text = "CSVデータ確認"
				Title_label.Text = "CSVデータ確認"
				Cmd_Reg.Visible = False
			Case 2
				Me.Text = "登録・確認"
				Title_label.Text = "取り込みを実行する場合は、適用をクリックしてください。"
				Cmd_Close.Text = "キャンセル"
				Cmd_Reg.Visible = True
		End Select
		dataGridView1.DefaultCellStyle.Font = Get_Install_Font(9.75)
		' Cancel_Flag starts as True on every load. Only Cmd_Reg changes it, so closing by any
		' other route reports a cancel.
		Cancel_Flag = True
	End Sub

    Private Sub Dgv_Ini()
        For Each clmn As DataGridViewColumn In dataGridView1.Columns
            clmn.DefaultCellStyle.Font = Get_Install_Font(9.75)
            clmn.SortMode = DataGridViewColumnSortMode.NotSortable
            ' Alignment follows the column's value type name: numbers go right, Boolean and
            ' DateTime go centre, and strings and anything else go left.
            Select Case clmn.ValueType.Name
                Case "Int32", "Int64", "Double"
                    clmn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                Case "Boolean"
                    clmn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                Case "DateTime"
                    clmn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                Case "String"
                    clmn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                Case Else
                    clmn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            End Select
        Next
        dataGridView1.RowHeadersWidth = 60
        dataGridView1.ColumnHeadersDefaultCellStyle.Font = Get_Install_Font(11)
        dataGridView1.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dataGridView1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
    End Sub
	''' <summary>
	''' Collects the names of installed font families and returns the first match in a fixed
	''' preference order. If none of the names is installed, it still builds the font from the first
	''' name.
	''' </summary>
	Private Function Get_Install_Font(font_size As Single) As Font
		Dim ifc As New System.Drawing.Text.InstalledFontCollection
		Dim fonts As New List(Of String)
		For Each ff As FontFamily In ifc.Families
			fonts.Add(ff.Name)
		Next
		If fonts.Contains("ＭＳ ゴシック") Then
			Return New Font("ＭＳ ゴシック", font_size, FontStyle.Regular)
		ElseIf fonts.Contains("メイリオ") Then
			Return New Font("メイリオ", font_size, FontStyle.Regular)
		ElseIf fonts.Contains("游ゴシック") Then
			Return New Font("游ゴシック", font_size, FontStyle.Regular)
		Else
			Return New Font("ＭＳ ゴシック", font_size, FontStyle.Regular)
		End If
	End Function
    ''' <summary>
    ''' This is the only place Cancel_Flag becomes False, so the caller can tell an apply from a
    ''' close.
    ''' </summary>
    Private Sub Cmd_Reg_Click(sender As Object, e As EventArgs) Handles Cmd_Reg.Click
        Cancel_Flag = False
        Me.Close()
    End Sub
    '行ヘッダーに行番号を描画する
    Private Sub dataGridView1_RowPrePaint(sender As System.Object, e As System.Windows.Forms.DataGridViewRowPrePaintEventArgs) Handles dataGridView1.RowPrePaint
        Dim rect As Rectangle = e.RowBounds
        Dim dgv As DataGridView = DirectCast(sender, DataGridView)
        ' The rectangle is cut to the header width minus 4, so the right-aligned number stays
        ' inside the header with a small margin; a 60-pixel header gives a 56-pixel text area.
        rect.Width = dgv.RowHeadersWidth - 4

        ' Mono can hand a row style without its font to RowPrePaint; the grid's own font is used then.
        TextRenderer.DrawText(e.Graphics, (e.RowIndex + 1).ToString(), If(e.InheritedRowStyle.Font, dgv.Font), rect, e.InheritedRowStyle.ForeColor, TextFormatFlags.Right Or TextFormatFlags.VerticalCenter)
    End Sub

    ''' <summary>
    ''' Leaves Cancel_Flag at the True set in Load.
    ''' </summary>
    Private Sub Cmd_Close_Click(sender As Object, e As EventArgs) Handles Cmd_Close.Click
        Me.Close()
    End Sub
End Class
