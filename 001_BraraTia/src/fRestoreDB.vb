Public Class fRestoreDB
    Inherits System.Windows.Forms.Form
End Class
