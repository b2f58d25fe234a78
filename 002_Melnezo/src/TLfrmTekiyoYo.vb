Public Class TLfrmTekiyoYo
    Inherits System.Windows.Forms.Form
End Class
