Public Class fBackupDB
    Inherits System.Windows.Forms.Form
End Class
