Public Class TLfrmRirekiChk
    Inherits System.Windows.Forms.Form
End Class
