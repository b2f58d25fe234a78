''' <summary>
''' Serves as a menu screen that opens other forms one at a time. On load it shows a label built
''' from the module values mdl_gengo and mdl_nendo. Each wired button creates a new instance of its
''' target form and passes it to subFormOpn. subFormOpn hides the menu, shows the form modally,
''' disposes it and then shows the menu again, so only one sub-form is open at a time. Button20
''' closes the menu.
''' </summary>
Public Class TLfrmMenu
    Dim dtable As DataTable

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The label joins mdl_gengo, a space, mdl_nendo and a fixed suffix, so values "X" and 5
        ' give "X 5年度データ".
        lbl入力年度.Text = mdl_gengo + " " & mdl_nendo & "年度データ"
    End Sub
    Private Sub subFormOpn(pf As System.Windows.Forms.Form)
        '---------------------------------------------------------------------
        '   機能：フォームのモーダル表示
        '   引数：pf   : 表示するフォーム
        '   戻値：なし
        '---------------------------------------------------------------------

        Me.Visible = False
        ' ShowDialog blocks until the sub-form closes, so the lines after it run only once the
        ' user is done with it.
        pf.ShowDialog()
        ' A form shown with ShowDialog is not disposed when it closes, so it is released here.
        ' Callers must pass a new instance each time rather than reuse a disposed one.
        pf.Dispose()
        ' The menu is shown again only after the sub-form has been closed and disposed.
        Me.Visible = True

    End Sub

    ''' <summary>
    ''' Each handler creates a new form object per click, so no state carries over between openings.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim f As New frmKaikeiMeiM
        Call subFormOpn(f)

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim f As New TLfrmGengo
        Call subFormOpn(f)

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim f As New TLfrmUser
        Call subFormOpn(f)

    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim f As New TLfrmTekiyoYo
        Call subFormOpn(f)

    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Dim f As New frmKihonInfoM
        Call subFormOpn(f)

    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Dim f As New frmStartMonth
        Call subFormOpn(f)

    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Dim f As New TLfrmPrnSettei
        Call subFormOpn(f)

    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click

    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Dim f As New frmDbNetworkSettei
        Call subFormOpn(f)

    End Sub

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        Dim f As New TLfrmMasterCsvInput
        Call subFormOpn(f)

    End Sub

    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        Dim f As New TLfrmDataMaint
        Call subFormOpn(f)

    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        Dim f As New TLfrmRirekiChk
        Call subFormOpn(f)

    End Sub

    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click

    End Sub

    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        Dim f As New frmCSVIO
        Call subFormOpn(f)

    End Sub

    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click

    End Sub

    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click

    End Sub

    Private Sub Button17_Click(sender As Object, e As EventArgs) Handles Button17.Click

    End Sub

    Private Sub Button18_Click(sender As Object, e As EventArgs) Handles Button18.Click

    End Sub

    Private Sub Button19_Click(sender As Object, e As EventArgs) Handles Button19.Click

    End Sub

    Private Sub Button20_Click(sender As Object, e As EventArgs) Handles Button20.Click
        ' No sub-form can still be open here, because every sub-form is shown modally.
        Me.Close()
    End Sub
End Class
