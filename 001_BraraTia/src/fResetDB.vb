Public Class fResetDB
    Inherits System.Windows.Forms.Form
End Class
