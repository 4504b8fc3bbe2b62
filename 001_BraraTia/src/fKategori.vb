Public Class fKategori
    Inherits System.Windows.Forms.Form
End Class
