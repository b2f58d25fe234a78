''' <summary>
''' Shows a two-column list taken from one of several master tables and hands back the row the user
''' picks. The caller sets prType, and for type 3 it may also set prKaikeiKbn, before the form
''' loads. Load then builds the query, reads it through clsDB and copies the result into DgvEx1 cell
''' by cell. Button1, a double-click or Enter marks a selection and closes the form. FormClosing
''' then copies the current row's code and name into the fields that prCodeS and prName return,
''' while Button2 closes without a selection.
''' </summary>
Public Class frmSelect
    Dim sqlstr As String
    Dim wTable As System.Data.DataTable
    Dim wdb As clsDB
    Dim wCodeInt As Integer
    Dim wCodeStr As String
    Dim wName As String

    ''' <summary>
    ''' Account category filter used only by type 3. When empty, every account of the current year
    ''' is listed; otherwise only rows whose 項１ equals the trimmed value are listed.
    ''' </summary>
    Dim wKaikeiKbn As String = ""

    ''' <summary>
    ''' Chooses which master is listed (cases 1 to 5 in subデータ表示). The default 0 makes Load skip
    ''' loading entirely.
    ''' </summary>
    Dim wType As Integer = 0

    ''' <summary>
    ''' Set True only through Button1_Click, which double-click and Enter also call. FormClosing
    ''' copies the current row out only when it is True.
    ''' </summary>
    Dim wFlg選択 As Boolean = False

    Public Property prKaikeiKbn As String
        Get
            Return wKaikeiKbn
        End Get
        Set(ByVal value As String)
            wKaikeiKbn = value
        End Set
    End Property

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
    ''' Lets the caller check after closing whether a row was confirmed. Button2 resets it to False.
    ''' </summary>
    Public Property prSentaku() As Boolean
        Get
            Return wFlg選択
        End Get
        Set(ByVal value As Boolean)
            wFlg選択 = value
        End Set
    End Property

    ''' <summary>
    ''' Runs on every close, including the window's close box, which leaves the flag unchanged. The
    ''' name comes from column 1 trimmed and the code from column 0 untrimmed, so prCodeS keeps any
    ''' padding stored in the table.
    ''' </summary>
    Private Sub frmSelect_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If wFlg選択 = True Then
            wName = DgvEx1.CurrentRow.Cells(1).Value.ToString.Trim
            wCodeStr = DgvEx1.CurrentRow.Cells(0).Value
        End If

    End Sub
    ''' <summary>
    ''' The picture is loaded from the application folder only when a list is actually shown.
    ''' </summary>
    Private Sub frmSelect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If wType <> 0 Then
            Me.picGazo.ImageLocation = Application.StartupPath & "\nt07.png"
            Call subデータ表示()
        End If
    End Sub
    Private Sub subデータ表示()

        Select Case wType
            Case 1  '仕入先
                sqlstr = "select 支払先コード,支払先 from 支払先マスタ order by 支払先コード"
            Case 2  '摘要
                sqlstr = "select 摘要コード,摘要 from 摘要マスタ order by 摘要コード"
            Case 3  '勘定科目
                If wKaikeiKbn = "" Then
                    sqlstr = "select 会計名コード,節 from 会計科目マスタ"
                    ' Because + binds tighter than &, the two year values are combined before
                    ' being appended to the clause.
                    sqlstr += " where 年度=" & mdl_nendo + mdl_西暦開始年
                    sqlstr += " order by 会計名コード"
                Else
                    sqlstr = "select 会計名コード,節 from 会計科目マスタ"
                    ' Single quotes are doubled so the category stays inside the SQL string
                    ' literal. The trimmed value must match 項１ exactly.
                    sqlstr += " where 項１='" & wKaikeiKbn.Trim.Replace("'", "''")
                    sqlstr += "' and 年度=" & mdl_nendo + mdl_西暦開始年
                    sqlstr += " order by 会計名コード"
                End If


            Case 4  '決裁権者
                sqlstr = "select 項１,項 from 同一通帳管理"
                sqlstr += " where 年度=" & mdl_nendo + mdl_西暦開始年
                sqlstr += " order by 項１"

            Case 5  '摘要(予算)
                sqlstr = "select 摘要コード,摘要 from 摘要マスタ予算 order by 摘要コード"
        End Select

        ' The connection is handed to clsDB through pConn and disposed at End Using, after the
        ' grid has been filled.
        Using cn2 As New OleDb.OleDbConnection(mdl_conn)

            wdb = New clsDB(sqlstr)
            wdb.pConn = cn2
            wdb.read()
            wTable = wdb.pTable

            ' Grid column i takes the name of table column i by position, so the designer columns
            ' line up with the two columns each query returns.
            For i = 0 To DgvEx1.Columns.Count - 1
                DgvEx1.Columns(i).DataPropertyName = wTable.Columns(i).ColumnName
                DgvEx1.Columns(i).DefaultCellStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 11)
            Next
            DgvEx1.RowHeadersWidth = 30

            ' Rows are added first and filled afterwards, so grid row r holds table row r in the
            ' query's sort order.
            For i = 0 To wTable.Rows.Count - 1
                DgvEx1.Rows.Add(1)
            Next

            For r = 0 To wTable.Rows.Count - 1
                For c = 0 To wTable.Columns.Count - 1
                    DgvEx1.Rows(r).Cells(c).Value = wTable.Rows(r)(c)
                Next
            Next

            ' An empty result disables Button1, so a selection cannot be confirmed through it.
            If wTable.Rows.Count > 0 Then
                Button1.Enabled = True
            Else
                Button1.Enabled = False
            End If

        End Using

    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        wFlg選択 = False
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        wFlg選択 = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Ignored when the grid is empty or has no current cell, so FormClosing reads a row that
    ''' exists.
    ''' </summary>
    Private Sub DgvEx1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DgvEx1.DoubleClick
        If DgvEx1.Rows.Count <> 0 Then
            If DgvEx1.CurrentCell Is Nothing Then
                Exit Sub
            End If
            Button1_Click(Me, Nothing)
        End If

    End Sub

    ''' <summary>
    ''' Enter confirms the current row the same way Button1 does, but only when a row is current.
    ''' </summary>
    Private Sub DgvEx1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DgvEx1.KeyDown

        If e.KeyCode = Keys.Enter AndAlso DgvEx1.CurrentRow IsNot Nothing Then
            Button1_Click(Me, Nothing)
        End If
    End Sub
End Class
