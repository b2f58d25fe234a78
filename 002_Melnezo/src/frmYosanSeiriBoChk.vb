' Shows a read-only list of rows from the local work table wk予算整理簿 in a grid, with a disabled box
' for the account name. The caller sets prKaikeiKbn and prName before the form loads. Load opens
' the local connection and runs sub画面初期化, which reads the table through clsDB and binds a shared
' DataView to DgvEx1. The F5 button swaps the amount columns with the account columns. A checkbox
' flips the DataView's SEQ sort. Cell formatting tints subtotal rows.
Imports System.Data.OleDb


Public Class frmYosanSeiriBoChk

#Region "変数の定義"
    Private wTable As DataTable    'テーブル格納用ワークエリア
    Private wTable2 As DataTable    'テーブル格納用ワークエリア
    Private wRowNo As Integer

    ''' <summary>
    ''' Database helper: it takes the SQL text in its constructor, reads on pConn with read(), and
    ''' returns the rows in pTable.
    ''' </summary>
    Private wdb As clsDB
    Private sqlstr As String
    Private wSeq As Decimal
    ''' <summary>
    ''' Only the exact value "収入" makes column 11 read 収入額. Any other value, including an unset
    ''' Nothing, gives 支出額.
    ''' </summary>
    Private wKaikeiKbn As String
    ''' <summary>
    ''' Copied into txt会計名 during load, so it must be set before the form is shown.
    ''' </summary>
    Private wName As String
#End Region

#Region "プロパティの定義"
    Public Property prKaikeiKbn() As String
        Get
            Return wKaikeiKbn
        End Get
        Set(ByVal Value As String)
            wKaikeiKbn = Value
        End Set
    End Property
    Public Property prName() As String
        Get
            Return wName
        End Get
        Set(ByVal Value As String)
            wName = Value
        End Set
    End Property

#End Region

#Region "フォームのKEYDown"
    Private Sub frmKinsenSuitoBo確認_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Function keys call the button handlers directly with Nothing as the event args. F7 runs
        ' only while Button7 is enabled.
        If e.KeyCode = Keys.F1 Then Button1_Click(Me, Nothing)
        If e.KeyCode = Keys.F5 Then Button5_Click(Me, Nothing)
        If e.KeyCode = Keys.F7 And Button7.Enabled = True Then Button7_Click(Me, Nothing)
        If e.KeyCode = Keys.F12 Then Button12_Click(Me, Nothing)
    End Sub
#End Region

#Region "フォームのLOAD"
    '******************************************************************************
    '機能：I/Oフォームが表示された時の処理
    '引数：なし
    '戻値：なし
    '機能：
    '備考：
    '******************************************************************************
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ''ワーキングのデータベースをオープン

        mdl_connection = New OleDbConnection             'DBコネクションのインスタンス     
        mdl_connection.ConnectionString = mdl_connLocal   'ローカルデータベースに接続


        Call sub画面初期化()

    End Sub
#End Region

#Region "収支予算確認の初期処理 "

    Private Sub sub画面初期化()

        Dim ctrl As Control
        For Each ctrl In Me.Controls
            If ctrl.GetType Is GetType(TextBoxEx) Then
                ctrl.Text = ""
            End If

        Next


        'ワーキングのデータベースをオープン
        mdl_connection = New OleDbConnection
        ' The connection is created again here, so sub画面初期化 works with a fresh connection even
        ' when called without Form1_Load.
        mdl_connection.ConnectionString = mdl_connLocal   'ローカルデータベースに接続

        'DGVリスト

        DgvEx1.Rows.Clear()
        DgvEx1.Columns(0).Visible = True
        sqlstr = ""

        sqlstr = sqlstr + "SELECT                              "
        sqlstr = sqlstr + "[SEQ],                              "
        sqlstr = sqlstr + "[年度],[年],[月],[日],              "
        sqlstr = sqlstr + "[摘要S],                            "
        sqlstr = sqlstr + "[会計名コード] as 会計コード,[項] as 会計名項,[目],[節],      "
        ' LTRIM removes leading spaces from the amount strings.
        sqlstr = sqlstr + "LTRIM([収入予定額S]) as 収入予定額S,LTRIM([収入額S]) as 収入額S,LTRIM([収入未済額S]) as 収入未済額S,    "
        sqlstr = sqlstr + "[年月日]                            "
        sqlstr = sqlstr + "FROM wk予算整理簿                   "
        sqlstr = sqlstr + "ORDER BY [SEQ] "


        wdb = New clsDB(sqlstr)

        wTable = New DataTable
        Try

            wdb.pConn = mdl_connection
            wdb.read()

            ''** テーブルに読んだデータをワークテーブルに転送 **''  
            wTable = wdb.pTable

            ' Replacing DvData means any sort set on the old view is dropped. The checkbox must be
            ' toggled again to apply it to the new data.
            DvData = New DataView(wTable)

            ' Font and right alignment are applied to the columns the grid already has before the
            ' DataSource is set. Only columns named 収入予定額S, 収入額S or 収入未済額S are right-aligned.
            For iCol = 0 To DgvEx1.Columns.Count - 1
                DgvEx1.Columns(iCol).DefaultCellStyle.Font = New System.Drawing.Font("ＭＳ 明朝", 8.0!, System.Drawing.FontStyle.Regular)
                If DgvEx1.Columns(iCol).Name = "収入予定額S" _
                Or DgvEx1.Columns(iCol).Name = "収入額S" _
                Or DgvEx1.Columns(iCol).Name = "収入未済額S" _
                Then
                    DgvEx1.Columns(iCol).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                End If
            Next

            DgvEx1.RowHeadersWidth = 30
            DgvEx1.DataSource = DvData

            DgvEx1.Columns.Item(0).Visible = False
            ' In the SELECT's column order, index 11 is 収入額S. Only its header text changes, so the
            ' DataView column name stays 収入額S.
            If wKaikeiKbn = "収入" Then DgvEx1.Columns(11).HeaderText = "収入額" Else DgvEx1.Columns(11).HeaderText = "支出額"
            'テキストのセット
            txt会計名.Text = prName
            txt会計名.Enabled = False
            txt会計名.BackColor = txt会計名.BackColor

        Catch ex As Exception
            ' Any failure in the read or the binding is only reported in a message box. The grid
            ' keeps whatever state it had reached.
            MessageBox.Show(ex.Message, "会計名・取得エラー")
        End Try


    End Sub

#End Region

#Region "終了"

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click


        ' The form is hidden first and then closed.
        Me.Hide()
        Me.Close()
    End Sub

#End Region

#Region "事業所登録"

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
    End Sub

#End Region

#Region "口座設定"

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
    End Sub

#End Region

#Region "納品書発行"

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click


    End Sub
#End Region

#Region "金額項目の移動"

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

        ' The button caption is the only record of which layout is shown. Changing the caption
        ' text elsewhere breaks the toggle.
        If Button5.Text = "金額項目を移動(F5)" Then
            ' In the moved layout the amounts take display positions 7–9 and 会計名項/目/節 move to
            ' 10–12. The else branch swaps them back, for example 収入額S goes from 8 back to 11.
            DgvEx1.Columns("収入予定額S").DisplayIndex = 7
            DgvEx1.Columns("収入額S").DisplayIndex = 8
            DgvEx1.Columns("収入未済額S").DisplayIndex = 9

            DgvEx1.Columns("会計名項").DisplayIndex = 10
            DgvEx1.Columns("目").DisplayIndex = 11
            DgvEx1.Columns("節").DisplayIndex = 12
            Button5.Text = "金額項目を戻す(F5)"
        Else
            DgvEx1.Columns("収入予定額S").DisplayIndex = 10
            DgvEx1.Columns("収入額S").DisplayIndex = 11
            DgvEx1.Columns("収入未済額S").DisplayIndex = 12
            DgvEx1.Columns("会計名項").DisplayIndex = 7
            DgvEx1.Columns("目").DisplayIndex = 8
            DgvEx1.Columns("節").DisplayIndex = 9
            Button5.Text = "金額項目を移動(F5)"
        End If

    End Sub
#End Region

#Region "納品書発行"

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click

    End Sub
#End Region

#Region "納品書発行"

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click


    End Sub
#End Region

#Region "納品書発行"

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click

    End Sub
#End Region

#Region "納品書発行"

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click

    End Sub
#End Region

#Region "納品書発行"

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click

    End Sub
#End Region

#Region "納品書発行"

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click

    End Sub
#End Region

#Region "納品書発行"

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click

    End Sub
#End Region

#Region "DGVの処理"
    Private Sub DgvEx1_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DgvEx1.CellFormatting
        Dim dgv As DataGridView = DirectCast(sender, DataGridView)

        '列 e.ColumnIndex名をすべて書いても良い
        If dgv.Columns(e.ColumnIndex).Name = "摘要S" AndAlso TypeOf e.Value Is String Then
            '値を取得
            Dim str As String = CStr(e.Value)
            If UBound(Split(str, "累　計", 30, CompareMethod.Text)) > 0 Then
                ' The colour is set on the whole row, not just the cell. It is applied again each
                ' time any 摘要S cell is formatted.
                dgv.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightBlue
            ElseIf UBound(Split(str, "月分　計", 30, CompareMethod.Text)) > 0 Then
                dgv.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.Pink
            End If

        End If
    End Sub
#End Region

#Region "データの並び"
    ''' <summary>
    ''' Shared between sub画面初期化, which binds it to the grid, and ChkNarabi, which sorts it.
    ''' </summary>
    Dim DvData As DataView = New DataView

    Private Sub ChkNarabi_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkNarabi.CheckedChanged
        ' The grid is bound to this view, so setting Sort reorders the displayed rows at once:
        ' checked shows the newest SEQ first, unchecked the oldest first.
        If ChkNarabi.Checked = True Then
            DvData.Sort = "SEQ DESC"
        Else
            DvData.Sort = "SEQ ASC"
        End If

    End Sub

#End Region


End Class
