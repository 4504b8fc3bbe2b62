Public Class fOrder
    Inherits System.Windows.Forms.Form
    Public idCustomer As Integer
    Friend TextBox9 As New TextBox
End Class
