' Form for switching the working era and fiscal year. On load it shows the current era and year
' from module state and fills the era list from the era master table, newest first by NO. On
' update it validates the entered year, finds the chosen era's start year, and limits the change
' to one year past the current fiscal year. After confirmation it calls sub会計名マスタ繰越 when moving
' forward, then writes the new values back to module state.
Imports System.Data.OleDb
Public Class frmNendoChange

    Private wTable和 As New DataTable
    Private Sub frmNendoChange_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        PictureBox1.ImageLocation = Application.StartupPath & "\arrow258.png"
        lbl和暦.Text = mdl_gengo
        lbl年度.Text = mdl_nendo

        Dim mDB As clsDB
        Using mCn As New OleDbConnection

            mCn.ConnectionString = mdl_conn
            'ユーザファイル読込み
            mDB = New clsDB("select * from 元号マスタ order by NO desc")
            mDB.pConn = mCn
            mDB.read()

            ' The copy keeps the era rows available to the update handler after the connection's
            ' Using block ends.
            wTable和 = mDB.pTable.Copy

            For nRI As Integer = 0 To mDB.pTable.Rows.Count - 1
                cmb和暦.Items.Add(mDB.pTable.Rows(nRI).Item(1))
                If nRI = 0 Then
                    cmb和暦.SelectedIndex = 0
                End If

            Next


        End Using


    End Sub

    '更新
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        If Not IsNumeric(txt年度.Text) OrElse CLng(txt年度.Text) < 1 OrElse CLng(txt年度.Text) > 99 Then
            MessageBox.Show("１～９９までです。", "年度入力エラー")
            Exit Sub
        End If
        Dim wStartWareki As Long
        Dim wnowYear As Long
        Dim w西暦開始年 As Long = mdl_西暦開始年
        ' If no row's 元号 matches the combo text, wStartWareki stays 0.
        For nRI As Integer = 0 To wTable和.Rows.Count - 1
            If wTable和.Rows(nRI)("元号") = cmb和暦.Text Then
                wStartWareki = wTable和.Rows(nRI)("開始西暦年")
            End If
        Next

        '開始月が一月じゃない場合
        Dim wStartMonth As Integer = 3

        ' Months up to mdl_startMonth-1 belong to the previous fiscal year, e.g. start month 4 in
        ' March gives last year; start month 1 gives 0, so the calendar year is always used.
        If mdl_startMonth = 1 Then
            wStartMonth = 0
        Else
            wStartMonth = mdl_startMonth - 1
        End If
        If Today.Month <= wStartMonth Then
            wnowYear = Today.Year - 1
        Else
            wnowYear = Today.Year
        End If
        ' The era start year plus the entered year is compared with the current fiscal year plus
        ' one.
        If wStartWareki + txt年度.Text > wnowYear + 1 Then
            MessageBox.Show("年度変更は、１年先までです。")
            Exit Sub
        End If


        If MessageBox.Show(cmb和暦.Text & " " & txt年度.Text & "年度に切り替えますか？", "確認", MessageBoxButtons.YesNo) = DialogResult.Yes Then

            '値を算出
            If wStartWareki + txt年度.Text - (w西暦開始年 + lbl年度.Text) > 0 Then
                ' The difference between the new and old start-plus-year sums is passed on, e.g.
                ' 2019+7 versus 2019+6 gives 1; going back or staying the same skips this call.
                sub会計名マスタ繰越(wStartWareki + txt年度.Text - (w西暦開始年 + lbl年度.Text))
            End If


            ' Module state changes only after a Yes answer.
            mdl_gengo = cmb和暦.Text
            mdl_nendo = CInt(txt年度.Text)
            mdl_西暦開始年 = wStartWareki
            Me.Close()
        End If
    End Sub
    '終了
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

End Class
