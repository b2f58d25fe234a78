''' <summary>
''' Lets the user pick either a bank, or a branch of the bank named by StrBankCD when Kubun is 2,
''' from the 銀行マスタ table. The caller sets Kubun and StrBankCD before showing the form. On load, the
''' table is queried and bound to the grid through a BindingSource, and then the matching display
''' columns are added. Choosing by button or double-click copies the current row into a new
''' clsBankData in ReturnData and sets IsSelect. Cancel clears IsSelect, and the caller reads both
''' properties after the form closes.
''' </summary>
Public Class frmSelectBank

    Private sqlstr As String
    Private wTable As New DataTable
    Private wdb As clsDB
    ''' <summary>
    ''' Shared between the grid and Kettei: Kettei reads the grid's selection as this source's
    ''' Current row.
    ''' </summary>
    Private _bindingsorce As New BindingSource

#Region "プロパティたち"

    ''' <summary>銀行コードをセットする</summary>
    ''' <remarks></remarks>
    Private _strbankCd As String
    Public Property StrBankCD() As String
        Get
            Return _strbankCd
        End Get
        Set(ByVal value As String)
            _strbankCd = value
        End Set
    End Property

    ''' <summary>区分をセット</summary>
    ''' <remarks></remarks>
    Private _kubun As Integer
    Public Property Kubun() As Integer
        Get
            Return _kubun
        End Get
        Set(ByVal value As Integer)
            _kubun = value
        End Set
    End Property

    ''' <summary>銀行が選択されたかどうか返す</summary>
    ''' <remarks></remarks>
    Private _isSelect As Boolean
    ''' <summary>
    ''' Starts as False, so closing the window without either button also reads as no selection.
    ''' </summary>
    Public Property IsSelect() As Boolean
        Get
            Return _isSelect
        End Get
        Set(ByVal value As Boolean)
            _isSelect = value
        End Set
    End Property

    ''' <summary>選択された銀行データを返す</summary>
    ''' <remarks></remarks>
    Private _returnData As clsBankData
    Public Property ReturnData() As clsBankData
        Get
            Return _returnData
        End Get
        Set(ByVal value As clsBankData)
            _returnData = value
        End Set
    End Property
#End Region

    Private Sub frmSelectBank_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        picGazo.ImageLocation = Application.StartupPath & "\nt07.png"
        '表示
        Call subBankDiplay()
        ' Must run after subBankDiplay has bound the data. With AutoGenerateColumns off, only the
        ' columns added here appear, and each is filled from the table field named in its
        ' DataPropertyName.
        Call DG_Style()
    End Sub

    Private Sub subBankDiplay()
        Dim sql As String = String.Empty
        Dim jouken As String = ""
        ' Kubun 2 returns every branch row of one bank, ordered by branch code. Any other value
        ' groups on the three bank columns. Those are the only selected fields, so a bank stored
        ' in three branch rows shows as one row.
        If _kubun = 2 Then
            sql = "select * from 銀行マスタ"
            jouken += " where bankCD =" & fncSqlEescape(_strbankCd)
            sql += jouken
            sql += " order by bankCD,shitenCD"
        Else
            sql = "select bankCD,bankName,bankKana from 銀行マスタ"
            jouken += " Group by bankCD,bankName,bankKana"
            sql += jouken
            sql += " order by bankCD"
        End If
        Try
            ' The connection is handed to clsDB and disposed at End Using, so the read must finish
            ' inside this block.
            Using Conn As New System.Data.OleDb.OleDbConnection()
                Conn.ConnectionString = mdl_conn
                wdb = New clsDB(sql)
                wdb.pConn = Conn
                wdb.read()
                wTable = wdb.pTable
                ' Marks the loaded rows as unchanged, so the bound table starts with no pending
                ' edits.
                wTable.AcceptChanges()
                DgvEx1.AutoGenerateColumns = False
                _bindingsorce.DataSource = wTable
                DgvEx1.AutoGenerateColumns = False
                DgvEx1.DataSource = _bindingsorce
            End Using

            ' The label takes its bank name from the first returned row. An empty result clears
            ' the label instead of reading a missing row.
            If _kubun = 2 Then
                lblBankName.Visible = True
                If wTable.Rows.Count > 0 Then
                    lblBankName.Text = wTable.Rows(0)("bankName").ToString
                Else
                    lblBankName.ResetText()
                End If
            Else
                lblBankName.Visible = False
            End If
        Catch ex As Exception
            MessageBox.Show("エラーが発生しました。" & Environment.NewLine & _
                            ex.Message, "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Kubun 2 gets the branch columns; any other value gets the bank columns. Each call adds three
    ''' more columns, so it runs once per load.
    ''' </summary>
    Private Sub DG_Style()
        If _kubun <> 2 Then
            Dim column1 As New DataGridViewTextBoxColumn
            Dim column2 As New DataGridViewTextBoxColumn
            Dim column3 As New DataGridViewTextBoxColumn

            column1.DataPropertyName = "bankCD"
            column1.Name = "bankCD"
            column1.HeaderText = "金融機関番号"
            DgvEx1.Columns.Add(column1)

            column2.DataPropertyName = "bankName"
            column2.Name = "bankName"
            column2.HeaderText = "金融機関名"
            column2.Width = 200
            DgvEx1.Columns.Add(column2)

            column3.DataPropertyName = "bankKana"
            column3.Name = "bankKana"
            column3.HeaderText = "金融機関名ｶﾅ"
            DgvEx1.Columns.Add(column3)
        Else
            Dim column4 As New DataGridViewTextBoxColumn
            Dim column5 As New DataGridViewTextBoxColumn
            Dim column6 As New DataGridViewTextBoxColumn

            column4.DataPropertyName = "shitenCD"
            column4.Name = "shitenCD"
            column4.HeaderText = "支店名番号"
            DgvEx1.Columns.Add(column4)

            column5.DataPropertyName = "shitenName"
            column5.Name = "shitenName"
            column5.HeaderText = "支店名"
            column5.Width = 200
            DgvEx1.Columns.Add(column5)

            column6.DataPropertyName = "shitenKana"
            column6.Name = "shitenKana"
            column6.HeaderText = "支店名ｶﾅ"
            DgvEx1.Columns.Add(column6)
        End If

        '全ての列にしたい
        For intI As Integer = 0 To DgvEx1.ColumnCount - 1
            'ソート禁止
            DgvEx1.Columns(intI).SortMode = DataGridViewColumnSortMode.NotSortable
            ' Applies to every column added by DG_Style, which makes the grid display-only.
            DgvEx1.Columns(intI).ReadOnly = True
            DgvEx1.Columns(intI).DefaultCellStyle.Font = New Font("ＭＳ ゴシック", 11, FontStyle.Regular)
            DgvEx1.Columns(intI).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Next
        DgvEx1.RowHeadersWidth = 44
        '見出し文字の設定
        DgvEx1.ColumnHeadersDefaultCellStyle.Font = New Font("ＭＳ ゴシック", 11, FontStyle.Regular)
        DgvEx1.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
    End Sub

    Private Sub CmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSelect.Click
        Kettei()

    End Sub

    Private Sub CmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancel.Click
        Me._isSelect = False
        Me.Close()
    End Sub
    Private Sub Kettei()
        ' With no current row, as after an empty or failed query, nothing happens and the form
        ' stays open.
        If _bindingsorce.Current Is Nothing = False Then
            ' The cast holds because the BindingSource's DataSource is a DataTable, whose items
            ' are DataRowView objects.
            Dim selRow As DataRow = CType(_bindingsorce.Current, DataRowView).Row
            _returnData = New clsBankData
            ' Only one group of fields is filled. Branch fields for Kubun 2, bank fields
            ' otherwise.
            If _kubun <> 2 Then
                'bankマスタを選択
                _returnData.BankCD = selRow("bankCD").ToString
                _returnData.BankName = selRow("bankName").ToString
                _returnData.BankKana = selRow("bankKana").ToString
            Else
                '銀行支店マスタを選択
                _returnData.ShitenCD = selRow("shitenCD").ToString
                _returnData.ShitemName = selRow("shitenName").ToString
                _returnData.ShitenKana = selRow("shitenKana").ToString
            End If
            ' IsSelect is set only after ReturnData has been filled, so a True value always comes
            ' with data.
            _isSelect = True
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Kettei uses the BindingSource's current row, not e.RowIndex. The row returned is whichever
    ''' row is current when the double-click arrives.
    ''' </summary>
    Private Sub DgvEx1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvEx1.CellDoubleClick
        '選択処理
        Kettei()
    End Sub
End Class
