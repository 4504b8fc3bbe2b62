Public Class fDaftarOrder
    Inherits System.Windows.Forms.Form
End Class
