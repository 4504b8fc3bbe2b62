Public Class fPerusahaan
    Inherits System.Windows.Forms.Form
End Class
