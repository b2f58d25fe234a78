''' <summary>
''' 摘要マスタ(予算)：frmTekiyoM の画面で摘要マスタ予算（frmSelect の種類５が読む表）を編集する
''' </summary>
Public Class TLfrmTekiyoYo
    Inherits frmTekiyoM

    Public Sub New()
        MyBase.New()
        pTableName = "摘要マスタ予算"
    End Sub
End Class
