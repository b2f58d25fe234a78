Public Class TLfrmGengo
    Inherits System.Windows.Forms.Form
End Class
