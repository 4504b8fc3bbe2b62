Public Class fUbahPassword
    Inherits System.Windows.Forms.Form
End Class
