Public Class fLayanan
    Inherits System.Windows.Forms.Form
End Class
