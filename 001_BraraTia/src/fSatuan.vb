Public Class fSatuan
    Inherits System.Windows.Forms.Form
End Class
