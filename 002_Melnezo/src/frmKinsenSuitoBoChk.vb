''' <summary>
''' Form that reads every row of the work table wk金銭出納簿, ordered by SEQ, into a DataView bound to
''' DgvEx1 and shows the caller-supplied name in a disabled text box. Callers must set prName before
''' the form loads, because Load runs sub画面初期化 and that copies prName into txt会計名. DvData is the
''' state shared by loading, the sort checkbox and the grid binding, so re-sorting it reorders the
''' grid without another query. Function keys are routed to the button handlers, Button5 toggles the
''' column layout, and the CellFormatting handler colours rows from their 摘要S text.
''' </summary>
Public Class frmKinsenSuitoBoChk
    Private wTable As DataTable
    Private wTable2 As DataTable
    Private wRowNo As Integer      'DataView Row No.
    Private wdb As clsDB
    Private sqlstr As String
    Private wSeq As Decimal
    Private wKaikeiKbn As String
    Private wName As String

    Public Property prKaikeiKbn() As String
        Get
            Return wKaikeiKbn
        End Get
        Set(ByVal value As String)
            wKaikeiKbn = value
        End Set
    End Property

    Public Property prName() As String
        Get
            Return wName
        End Get
        Set(ByVal value As String)
            wName = value
        End Set
    End Property

    ''' <summary>
    ''' Replaced by a view over the freshly read table in sub画面初期化; ChkNarabi sorts this same
    ''' instance, so the bound grid reorders in place.
    ''' </summary>
    Private DvData As New DataView

    Private Sub frmKinsenSuitoBo確認_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Then Button1_Click(Me, Nothing)      '終了　　F1
        If e.KeyCode = Keys.F5 Then Button5_Click(Me, Nothing)      '金額項目を移動　　F5
        ' F7 is forwarded only while Button7 is enabled, so the key cannot trigger a button that
        ' is disabled on screen.
        If e.KeyCode = Keys.F7 And Button7.Enabled = True Then Button7_Click(Me, Nothing)
        If e.KeyCode = Keys.F12 Then Button12_Click(Me, Nothing)
    End Sub


    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        mdl_connection = New OleDb.OleDbConnection
        mdl_connection.ConnectionString = mdl_connLocal
        Call sub画面初期化()
    End Sub

    Private Sub sub画面初期化()
        For Each ctl As Control In Me.Controls
            ' The exact runtime type is compared, so controls of a type derived from TextBoxEx are
            ' not cleared.
            If ctl.GetType Is GetType(TextBoxEx) Then
                ctl.Text = ""
            End If
        Next

        mdl_connection = New OleDb.OleDbConnection
        mdl_connection.ConnectionString = mdl_connLocal

        DgvEx1.Rows.Clear()
        DgvEx1.Columns(0).Visible = True

        sqlstr = ""
        sqlstr += "SELECT                              "
        sqlstr += "[SEQ],                              "
        sqlstr += "[年度],[年],[月],[日],              "
        sqlstr += "[摘要S],                            "
        sqlstr += "[会計名コード] as 会計コード,[項] as 会計名項,[目],[節],      "
        ' LTRIM strips leading spaces from the stored amount texts; these three columns are
        ' right-aligned by the styling loop below.
        sqlstr += "LTRIM([収入額S]) as 収入額S,LTRIM([支出額S]) as 支出額S,LTRIM([通帳残額S]) as 通帳残額S,    "
        sqlstr += "[年月日]                            "
        sqlstr += "FROM wk金銭出納簿                   "
        sqlstr += "ORDER BY [SEQ] "
        wdb = New clsDB(sqlstr)
        wTable = New DataTable

        Try
            wdb.pConn = mdl_connection
            wdb.read()
            wTable = wdb.pTable
            DvData = New DataView(wTable)

            ' This loop runs before DataSource is set, so it styles only the columns the grid
            ' already holds, matching them by Name.
            For i As Integer = 0 To DgvEx1.Columns.Count - 1
                DgvEx1.Columns(i).DefaultCellStyle.Font = New Font("MS Pゴシック", 6, FontStyle.Regular)
                If DgvEx1.Columns(i).Name = "収入額S" Or DgvEx1.Columns(i).Name = "支出額S" Or DgvEx1.Columns(i).Name = "通帳残額S" Then
                    DgvEx1.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                End If
            Next
            DgvEx1.RowHeadersWidth = 30
            DgvEx1.DataSource = DvData
            DgvEx1.Columns(0).Visible = False

            txt会計名.Text = prName
            txt会計名.Enabled = False
            txt会計名.BackColor = txt会計名.BackColor
        Catch ex As Exception
            MessageBox.Show(ex.Message, "会計名・取得エラー")
        End Try

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Hide()
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
    End Sub
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
    End Sub
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        ' The current layout is tracked only by this button's caption, so the literal must match
        ' the captions set below. For example, the first press puts the three amount columns at
        ' display positions 7–9 and 会計名項/目/節 at 10–12, and the next press swaps the two groups
        ' back.
        If Button5.Text = "金額項目を移動(F5)" Then
            DgvEx1.Columns("収入額S").DisplayIndex = 7
            DgvEx1.Columns("支出額S").DisplayIndex = 8
            DgvEx1.Columns("通帳残額S").DisplayIndex = 9
            DgvEx1.Columns("会計名項").DisplayIndex = 10
            DgvEx1.Columns("目").DisplayIndex = 11
            DgvEx1.Columns("節").DisplayIndex = 12

            Button5.Text = "金額項目を戻す(F5)"
        Else
            DgvEx1.Columns("収入額S").DisplayIndex = 10
            DgvEx1.Columns("支出額S").DisplayIndex = 11
            DgvEx1.Columns("通帳残額S").DisplayIndex = 12
            DgvEx1.Columns("会計名項").DisplayIndex = 7
            DgvEx1.Columns("目").DisplayIndex = 8
            DgvEx1.Columns("節").DisplayIndex = 9
            Button5.Text = "金額項目を移動(F5)"
        End If
    End Sub
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
    End Sub
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
    End Sub
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
    End Sub
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
    End Sub
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
    End Sub
    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
    End Sub
    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
    End Sub


    ''' <summary>
    ''' Runs for each formatted cell, but it acts only on 摘要S cells holding a String and colours the
    ''' whole row from their text.
    ''' </summary>
    Private Sub DgvEx1_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DgvEx1.CellFormatting
        Dim dgv As DataGridView = DirectCast(sender, DataGridView)
        If dgv.Columns(e.ColumnIndex).Name = "摘要S" Then
            If TypeOf (e.Value) Is String Then
                Dim mojID As String = CStr(e.Value)
                Dim strArray() As String
                strArray = Split(mojID, "累　計", 30, CompareMethod.Text)
                If UBound(strArray) > 0 Then
                    dgv.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightBlue
                Else
                    strArray = Split(mojID, "月分　計", 30, CompareMethod.Text)
                    If UBound(strArray) > 0 Then
                        dgv.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.Pink
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub ChkNarabi_CheckedChanged(sender As Object, e As EventArgs) Handles ChkNarabi.CheckedChanged
        If ChkNarabi.Checked Then
            ' With the box checked the rows with the highest SEQ come first; unchecked restores
            ' the query's ascending SEQ order.
            DvData.Sort = "SEQ DESC"
        Else
            DvData.Sort = "SEQ ASC"
        End If
    End Sub
End Class
