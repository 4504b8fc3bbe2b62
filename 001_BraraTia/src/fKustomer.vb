Public Class fKustomer
    Inherits System.Windows.Forms.Form
End Class
