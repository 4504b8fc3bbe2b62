Public Class fRenameUser
    Inherits System.Windows.Forms.Form
    Public id_user As Integer
    Public nm_user As String
End Class
