Public Class TLfrmUser
    Inherits System.Windows.Forms.Form
End Class
