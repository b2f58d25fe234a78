''' <summary>
''' Lists the CD and 会計名 rows of the Kihon database's 会計名 table in a grid, and opens __frm会計登録 or
''' frmMainMenu from buttons. On load it builds both shared connection strings, then calls sub表示,
''' which queries and binds the grid. After each registration dialog closes, sub表示 runs again so the
''' grid shows the current table.
''' </summary>
Public Class __frm会計名
    Dim sqlStr As String
    Dim kihonMdb As String

    Dim kaikeiMdb As String
    Dim wDb As clsDB

    Private Sub frmStartMenu_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        sqlStr = "select CD,会計名 from 会計名 order by CD"
        kihonMdb = Application.StartupPath & "\Data\Kihon.mdb"
        ' Both shared connection strings are set here, before sub表示 opens pubConnStr.
        pubConnStr = "Provider=""Microsoft.Jet.OLEDB.4.0"";"
        pubConnStr += "Data Source=""" & kihonMdb & """;"

        kaikeiMdb = Application.StartupPath & "\Data\Kaikei.mdb"
        pubConnStrKaikei = "Provider=""Microsoft.Jet.OLEDB.4.0"";"
        pubConnStrKaikei += "Data Source=""" & kaikeiMdb & """;"
        Call sub表示()
    End Sub

    Private Sub sub表示()

        With DgvEx1
            Using zconn As New System.Data.OleDb.OleDbConnection(pubConnStr)
                wDb = New clsDB(sqlStr)
                wDb.pConn = zconn
                wDb.read()


                ' An empty table only triggers this prompt; it is still bound to the grid below.
                If wDb.pTable.Rows.Count = 0 Then
                    MessageBox.Show("会計名を登録してください", "")
                End If

                .DataSource = wDb.pTable

                ' Columns are sized by position, so the select must keep CD first and 会計名 second.
                .Columns(0).Width = 100
                .Columns(0).DefaultCellStyle.Font = New Font("ＭＳ ゴシック", 11)

                .Columns(1).Width = 330
                .Columns(1).DefaultCellStyle.Font = New Font("ＭＳ ゴシック", 11)

            End Using
        End With

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim frm As New __frm会計登録
        ' Empty values here, unlike Button2, which passes the selected row's code and name.
        frm.pCd = ""
        frm.pName = ""
        frm.ShowDialog()

        Call sub表示()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If DgvEx1.CurrentRow Is Nothing Then Exit Sub
        If DgvEx1.CurrentRow.Index < 0 Then Exit Sub
        Dim frm As New __frm会計登録
        frm.pCd = DgvEx1.Rows(DgvEx1.CurrentRow.Index).Cells(0).Value
        frm.pName = DgvEx1.Rows(DgvEx1.CurrentRow.Index).Cells(1).Value
        frm.ShowDialog()

        Call sub表示()

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' The form stays hidden while the modal main menu is open.
        Me.Visible = False
        Dim frm As New frmMainMenu
        frm.ShowDialog()
        Me.Visible = True

    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Me.Close()
    End Sub
End Class
