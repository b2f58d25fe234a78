Public Class frmMsgInput
    Inherits System.Windows.Forms.Form
    Public Property prMsgStr As String
End Class
