''' <summary>
''' Menu dialog that opens one of two ledger forms, chosen by radio button, as a modal child. It
''' hides itself while the child is open and shows itself again afterwards. prSentaku is True once
''' Button1 has been clicked and False after Button2, which also closes this form.
''' </summary>
Public Class frmSelect処理
    Private wFlg選択 As Boolean = False

    Property prSentaku() As Boolean
        Set(ByVal value As Boolean)
            wFlg選択 = value
        End Set
        Get
            Return wFlg選択
        End Get
    End Property

    Private Sub frmSelect処理_Load(sender As Object, e As EventArgs) Handles Me.Load
        Rb金銭出納簿.Checked = True

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        wFlg選択 = False
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        wFlg選択 = True

        If Rb金銭出納簿.Checked Then
            Dim tmp10 As frmKinsenSuitoBo = New frmKinsenSuitoBo
            subFormOpn(tmp10)
        End If

        If Rb予算整理簿.Checked Then
            Dim tmp10 As frmYosanSeiriBo = New frmYosanSeiriBo
            subFormOpn(tmp10)
        End If

    End Sub

    Private Sub subFormOpn(pf As Form)
        Me.Visible = False
        pf.ShowDialog()
        Me.Visible = True

    End Sub

End Class
