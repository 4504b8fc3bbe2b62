Public Class fProses2

End Class
