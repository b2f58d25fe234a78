''' <summary>
''' Form that pins itself to the top-right of the primary screen, fades in, then reads the SEQ=1 row
''' of 手数料マスタ and shows six of its fee columns in text boxes. On load it positions and reveals
''' itself first, and only then queries the database, assigns the table to the shared BindingSource
''' and binds the boxes to it. Hovering halves its opacity and leaving restores it.
''' </summary>
Public Class frmTesuuryouDsp
    ''' <summary>
    ''' Shared by subTesuuryouDiplay, which sets its DataSource, and DataBinding, which binds the
    ''' text boxes through it.
    ''' </summary>
    Dim _bindingsorce As New BindingSource
    ''' <summary>
    ''' x is the working-area width minus the form width, so a 1920-pixel area and a 400-pixel form
    ''' give x = 1520 and the right edges line up.
    ''' </summary>
    Private Sub frmTesuuryouDsp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'ディスクトッップ
        Dim screenWidth As Integer = Screen.PrimaryScreen.WorkingArea.Width - Me.Width

        'デスクトップの右上に表示＆透過
        Me.DesktopBounds = New Rectangle(screenWidth, 0, Me.Width, Me.Height)
        Me.Opacity = 0.0
        'フェードイン表示
        Me.Visible = True
        Dim i As Integer
        ' No pause between steps, so opacity reaches 1.0 (0.1 × 10) before Load returns.
        For i = 0 To 10
            Me.Opacity = 0.1 * i
        Next

        ' The returned table is not used here; the boxes see the data through the bindings.
        subTesuuryouDiplay()
    End Sub

    Private Sub CmdEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
    Private Sub frmTesuuryouDsp_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)
        'フォームクローズ

    End Sub

    '参照にのみ使用する

    Private Sub frmTesuuryouDsp_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseEnter
        Me.Opacity = 0.5
    End Sub

    Private Sub frmTesuuryouDsp_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseLeave
        Me.Opacity = 1
    End Sub

    Private Function subTesuuryouDiplay() As DataTable
        ' Only the SEQ=1 row is shown; with no such row the boxes stay empty.
        Dim sql As String = "select * from 手数料マスタ where SEQ=1"
        Dim dt As New DataTable
        Try
            Using conn As New OleDb.OleDbConnection
                conn.ConnectionString = mdl_conn
                Dim objDB As New clsDB(sql)
                objDB.pConn = conn
                objDB.read()
                dt = objDB.pTable
                ' Marks every loaded row unchanged, so later edits through the boxes show as
                ' modifications.
                dt.AcceptChanges()

                _bindingsorce.DataSource = dt
                DataBinding()
            End Using
        Catch ex As Exception
            ' On failure DataBinding is skipped, so the boxes stay unbound and empty.
            MessageBox.Show("エラーが発生しました。" & Environment.NewLine & ex.Message, "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' If the read throws, the empty table created above is returned.
        Return dt
    End Function
    ''' <summary>
    ''' With OnPropertyChanged, text typed in a box is parsed back into the in-memory row at once;
    ''' this form never writes it to the database.
    ''' </summary>
    Private Sub DataBinding()

        ' Call this once only: a second Text binding on the same control raises an error. "#,##0"
        ' shows 1080 as "1,080".
        Me.txtDouitsu3lessthan.DataBindings.Add("Text", _bindingsorce, "同一店内30000円未満", True, DataSourceUpdateMode.OnPropertyChanged, Nothing, "#,##0")
        Me.txtDouitsu3More.DataBindings.Add("Text", _bindingsorce, "同一店内30000円以上", True, DataSourceUpdateMode.OnPropertyChanged, Nothing, "#,##0")
        Me.txtHonshiten3lessthan.DataBindings.Add("Text", _bindingsorce, "当行他本支店30000円未満", True, DataSourceUpdateMode.OnPropertyChanged, Nothing, "#,##0")
        Me.txtHonshiten3More.DataBindings.Add("Text", _bindingsorce, "当行他本支店30000円以上", True, DataSourceUpdateMode.OnPropertyChanged, Nothing, "#,##0")
        Me.txtTakou3lessthan.DataBindings.Add("Text", _bindingsorce, "他行30000円未満", True, DataSourceUpdateMode.OnPropertyChanged, Nothing, "#,##0")
        Me.txtTakou3More.DataBindings.Add("Text", _bindingsorce, "他行30000円以上", True, DataSourceUpdateMode.OnPropertyChanged, Nothing, "#,##0")

    End Sub

End Class
