Imports System.Data.OleDb

''' <summary>
''' Main menu, opened by the login. Its Load sets up what every screen reads: the local database,
''' the schema upgrades, the start month, the print dialog setting, and the fiscal year with its era
''' and period. Each button opens its screen with the menu hidden, as TLfrmMenu does.
''' </summary>
Public Class frmMainMenu

    Private Sub frmMainMenu_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        subInit(Today)
    End Sub

    ''' <summary>
    ''' 起動時の設定：ローカルＤＢ、列追加、開始月、印刷ダイアログ、年度と元号
    ''' </summary>
    ''' <param name="pToday">年度を決める日付</param>
    Friend Sub subInit(ByVal pToday As Date)

        ' The path is fixed under the startup folder and only feeds mdl_connLocal; every query in
        ' this method runs on mdl_conn instead, which this method does not set.
        kaikeiMdbLocal = Application.StartupPath & "\DataSP2015\Kaikei.mdb"
        mdl_connLocal = "Provider=""Microsoft.Jet.OLEDB.4.0"";Data Source=""" & kaikeiMdbLocal & """;"

        ' Both calls run before any of the reads below, so every query in subInit comes after
        ' them.
        fncColumnsAdd()
        fncColumnsAddLocal()

        ' 管理 SEQ=1 holds the print dialog setting, SEQ=2 the start month that frmStartMonth writes.
        mdl_PrnDlg = fnc管理(1, 0)
        ' Both settings come from the PRNDLG column and differ only by SEQ. With no row or a NULL
        ' value, the print dialog setting falls back to 0 and the start month to 4.
        mdl_startMonth = fnc管理(2, 4)

        ' The fiscal year as frmNendoChange reckons it: before the start month it is last year's.
        Dim wYear As Integer = pToday.Year
        ' Example with start month 4: on 2024-02-10 wYear becomes 2023, and on 2024-04-01 it stays
        ' 2024. A start month of 1 never subtracts.
        If pToday.Month < mdl_startMonth Then
            wYear -= 1
        End If

        ' The era is the one that began last before the fiscal year.
        Using cn As New OleDbConnection(mdl_conn)
            ' The strict < skips an era that starts in wYear itself. The descending order puts the
            ' latest earlier era in the first row. Example: wYear 2023 and a row starting 2019
            ' give mdl_nendo 4.
            Using cmd As New OleDbCommand("select 元号,開始西暦年 from 元号マスタ where 開始西暦年 < ? order by 開始西暦年 desc", cn)
                cmd.Parameters.AddWithValue("@開始西暦年", wYear)
                cn.Open()
                Using dr As OleDbDataReader = cmd.ExecuteReader()
                    ' If no era starts before wYear, mdl_gengo, mdl_西暦開始年 and mdl_nendo keep
                    ' whatever values they held before.
                    If dr.Read() Then
                        mdl_gengo = dr("元号")
                        mdl_西暦開始年 = dr("開始西暦年")
                        mdl_nendo = wYear - mdl_西暦開始年
                    End If
                End Using
            End Using
        End Using

        ' This must come after the era read, because it adds mdl_nendo back to mdl_西暦開始年 and uses
        ' mdl_startMonth.
        sub期間設定()

    End Sub

    ''' <summary>
    ''' 管理の PRNDLG を返す。行が無いか NULL なら pDefault
    ''' </summary>
    Private Function fnc管理(ByVal pSeq As Integer, ByVal pDefault As Integer) As Integer
        Using cn As New OleDbConnection(mdl_conn)
            Using cmd As New OleDbCommand("select PRNDLG from 管理 where SEQ=?", cn)
                cmd.Parameters.AddWithValue("@SEQ", pSeq)
                cn.Open()
                ' ExecuteScalar gives Nothing when no row has this SEQ and DBNull when the column
                ' is NULL, and both return pDefault. If several rows share a SEQ, the first row
                ' read is used.
                Dim wValue As Object = cmd.ExecuteScalar()
                If wValue Is Nothing OrElse IsDBNull(wValue) Then
                    Return pDefault
                End If
                Return CInt(wValue)
            End Using
        End Using
    End Function

    ''' <summary>
    ''' 期間と年度表示：開始月の１日から、翌年の開始月の末日まで（１３か月）
    ''' </summary>
    Private Sub sub期間設定()
        ' This rebuilds the calendar year from the era pair, so after subInit it equals wYear.
        Dim wYear As Integer = mdl_nendo + mdl_西暦開始年
        mdl_dateStart = New Date(wYear, mdl_startMonth, 1)
        ' Example with year 2023 and start month 4: the start is 2023-04-01. 2024-04-01 plus one
        ' month is 2024-05-01, and minus one day gives the end 2024-04-30.
        mdl_dateEnd = New Date(wYear + 1, mdl_startMonth, 1).AddMonths(1).AddDays(-1)
        lbl入力年度.Text = mdl_gengo + " " & mdl_nendo & "年度データ"
    End Sub

    ''' <summary>
    ''' フォームのモーダル表示：表示中はメニューを隠す
    ''' </summary>
    Private Sub subFormOpn(pf As System.Windows.Forms.Form)
        ' A form shown with ShowDialog is hidden, not disposed, when it closes. The explicit
        ' Dispose afterwards releases it, and only then does the menu reappear.
        Me.Visible = False
        pf.ShowDialog()
        pf.Dispose()
        Me.Visible = True
    End Sub

    ''' <summary>
    ''' メニューを隠して処理を実行する
    ''' </summary>
    Private Sub subProcOpn(pProc As Action)
        Me.Visible = False
        ' The action shows and disposes its own forms. The menu stays hidden until pProc returns.
        pProc()
        Me.Visible = True
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        subProcOpn(AddressOf sub収支入力)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        subProcOpn(AddressOf sub予算入力)
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        subProcOpn(AddressOf sub予算増減入力)
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        subFormOpn(New frmShusi修正検索)
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        subFormOpn(New frmSelect処理)
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        subFormOpn(New frmPrnNikkei)
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        subFormOpn(New frmPrnTukibetuSishutu)
    End Sub

    ''' <summary>
    ''' 決算書・備考：会計を選んでから開く。frmKessanBiko は項（会計名）で絞り込む
    ''' </summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        ' prType 1 makes frmShusiInput1 pick a 会計. An empty prName ends only this lambda without
        ' opening frmKessanBiko, and subProcOpn still shows the menu again.
        subProcOpn(Sub()
                       Dim frm As New frmShusiInput1
                       frm.prType = 1
                       frm.ShowDialog()
                       If frm.prName = "" Then
                           Exit Sub
                       End If
                       Dim frm2 As New frmKessanBiko
                       frm2.pr項１ = frm.prName
                       frm2.ShowDialog()
                   End Sub)
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        subFormOpn(New frmPrnNetBanking)
    End Sub

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        subFormOpn(New frmCsvOutIn)
    End Sub

    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        subFormOpn(New frmChoshoSeetei)
    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        subFormOpn(New frmKessaisha)
    End Sub

    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        subFormOpn(New frmKaikeiM)
    End Sub

    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        subFormOpn(New frmTekiyoM)
    End Sub

    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click
        subFormOpn(New frmBankM)
    End Sub

    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        subFormOpn(New frmKihonM)
    End Sub

    ''' <summary>
    ''' 年度切替：閉じた後、期間と表示を新しい年度に合わせる
    ''' </summary>
    Private Sub Button17_Click(sender As Object, e As EventArgs) Handles Button17.Click
        subFormOpn(New frmNendoChange)
        ' The period and label are recomputed from the current mdl_nendo and mdl_西暦開始年, which the
        ' dialog may have changed. mdl_startMonth is not re-read here.
        sub期間設定()
    End Sub

    Private Sub Button18_Click(sender As Object, e As EventArgs) Handles Button18.Click
        ' A return of 0 counts as success, and any other value shows the failure message.
        If fncバックアップ() = 0 Then
            MessageBox.Show("バックアップが終了しました。", "バックアップ")
        Else
            MessageBox.Show("バックアップに失敗しました。", "バックアップ")
        End If
    End Sub

    Private Sub Button19_Click(sender As Object, e As EventArgs) Handles Button19.Click
        Dim cls As New clsSaiteki
        ' When fSaiteki returns False, no message is shown here.
        If cls.fSaiteki("Kaikei.mdb") Then
            MessageBox.Show("データベースの最適化が終了しました。", "データベース最適化")
        End If
    End Sub

    Private Sub Button20_Click(sender As Object, e As EventArgs) Handles Button20.Click
        subFormOpn(New TLfrmMenu)
    End Sub

    Private Sub Button21_Click(sender As Object, e As EventArgs) Handles Button21.Click
        Me.Close()
    End Sub
End Class
