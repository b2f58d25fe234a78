Public Class TLfrmDataMaint
    Inherits System.Windows.Forms.Form
End Class
