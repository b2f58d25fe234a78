''' <summary>
''' Lists the 項１ and 項 entries of 同一通帳管理 for the current year, optionally narrowed to mdl_Auth, and
''' returns the one the user picks. The caller sets prType before showing the form; only type 1 has
''' a query, and type 0 leaves the grid empty. Button1, a double-click or Enter sets wFlg and closes
''' the form, and FormClosed then copies the current row's code and name for prCodeS and prName.
''' Click and SelectionChanged keep the current cell in column 0, so the code column stays selected.
''' </summary>
Public Class frmShusiInput1
    Dim sqlstr As String
    Dim wTable As System.Data.DataTable
    Dim wdb As clsDB
    Dim wCodeInt As Integer
    ''' <summary>
    ''' Held as String, so prCodeS returns the code as it was read from the grid, leading zeros and
    ''' any non-digit characters included.
    ''' </summary>
    Dim wCodeStr As String
    Dim wName As String

    Dim wType As Integer = 0
    ''' <summary>
    ''' Set only by Button1_Click. FormClosed reads it to decide whether to copy the current row or
    ''' to clear wName.
    ''' </summary>
    Dim wFlg As Boolean = False
    Public Property prCodeI() As Integer
        Get
            Return wCodeInt
        End Get
        Set(ByVal value As Integer)
            wCodeInt = value
        End Set
    End Property

    Public Property prCodeS() As String
        Get
            Return wCodeStr
        End Get
        Set(ByVal value As String)
            wCodeStr = value
        End Set
    End Property

    Public ReadOnly Property prName() As String
        Get
            Return wName
        End Get
    End Property

    Public Property prType() As Integer
        Get
            Return wType
        End Get
        Set(ByVal value As Integer)
            wType = value
        End Set
    End Property

    ''' <summary>
    ''' Does nothing when no row is current, leaving earlier values in place. On cancel only wName
    ''' is cleared, so prCodeS still returns whatever it held before. Name and code are taken from
    ''' columns 1 and 0 without trimming.
    ''' </summary>
    Private Sub frmSelectKaikei_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If DgvEx1.CurrentRow Is Nothing Then
            Exit Sub
        End If
        If wFlg = True Then
            wName = DgvEx1.CurrentRow.Cells(1).Value
            wCodeStr = DgvEx1.CurrentRow.Cells(0).Value
        Else
            wName = ""
        End If
    End Sub
    ''' <summary>
    ''' No picture is loaded here. A nonzero prType is required for any data to appear.
    ''' </summary>
    Private Sub frmSelect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If wType <> 0 Then
            Call subデータ表示()
        End If
    End Sub
    Private Sub subデータ表示()

        Select Case wType
            Case 1  '添付書類有り会計
                sqlstr = "select 項１,項 from 同一通帳管理"
                ' Because + binds tighter than &, the two year values are combined before being
                ' appended to the clause.
                sqlstr += " where 年度=" & mdl_nendo + mdl_西暦開始年
                ' A non-empty mdl_Auth restricts the list to rows whose 項 equals it exactly, with
                ' quotes doubled for the literal. There is no order by, so rows appear in the
                ' order the database returns them.
                If mdl_Auth <> "" Then
                    sqlstr += " and 項='" & mdl_Auth.Replace("'", "''") & "'"
                End If
        End Select

        Using cn2 As New OleDb.OleDbConnection(mdl_conn)

            wdb = New clsDB(sqlstr)
            wdb.pConn = cn2
            wdb.read()
            wTable = wdb.pTable

            ' Grid columns are matched to the query's two columns by position.
            For i = 0 To DgvEx1.Columns.Count - 1
                DgvEx1.Columns(i).DataPropertyName = wTable.Columns(i).ColumnName
                DgvEx1.Columns(i).DefaultCellStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 11)
            Next
            DgvEx1.RowHeadersWidth = 30

            For i = 0 To wTable.Rows.Count - 1
                DgvEx1.Rows.Add(1)
            Next

            For r = 0 To wTable.Rows.Count - 1
                For c = 0 To wTable.Columns.Count - 1
                    DgvEx1.Rows(r).Cells(c).Value = wTable.Rows(r)(c)
                Next
            Next
        End Using

        ' Button1 is disabled for an empty list but never re-enabled here, so otherwise it keeps
        ' its designer state.
        If wTable.Rows.Count = 0 Then
            Button1.Enabled = False

        End If
    End Sub
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        wFlg = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Leaves wFlg False, so FormClosed clears wName.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub DgvEx1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvEx1.CellEnter

    End Sub
    ''' <summary>
    ''' Clicking any cell moves the current cell back to column 0 of the same row.
    ''' </summary>
    Private Sub DgvEx1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DgvEx1.Click
        If DgvEx1.Rows.Count <> 0 AndAlso DgvEx1.CurrentCell IsNot Nothing Then
            DgvEx1.CurrentCell = DgvEx1(0, DgvEx1.CurrentRow.Index)
        End If

    End Sub
    Private Sub DgvEx1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DgvEx1.DoubleClick
        If DgvEx1.Rows.Count <> 0 Then
            If DgvEx1.CurrentCell Is Nothing Then
                Exit Sub
            End If
            Button1_Click(Me, Nothing)
        End If

    End Sub
    Private Sub DgvEx1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DgvEx1.KeyDown

        ' Setting Handled stops the grid's own Enter handling, which would otherwise move to the
        ' next row before the current row is read.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Button1.Select()
            Button1_Click(Me, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' The ColumnIndex &lt;&gt; 0 test ends the recursion: setting CurrentCell raises
    ''' SelectionChanged again, and on that second pass the cell is already in column 0.
    ''' </summary>
    Private Sub DgvEx1_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DgvEx1.SelectionChanged
        If DgvEx1.Rows.Count <> 0 AndAlso DgvEx1.CurrentCell IsNot Nothing AndAlso DgvEx1.CurrentCell.ColumnIndex <> 0 Then
            DgvEx1.CurrentCell = DgvEx1(0, DgvEx1.CurrentRow.Index)
        End If

    End Sub
End Class
