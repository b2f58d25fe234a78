''' <summary>
''' 削除理由入力：the user types the reason for a deletion; prMsgStr returns it ("" when closed
''' without typing). The caller ignores the dialog result, so the dialog cannot stop the delete.
''' </summary>
Public Class frmMsgInput

    Public ReadOnly Property prMsgStr() As String
        Get
            Return txtMsg.Text.Trim
        End Get
    End Property

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
