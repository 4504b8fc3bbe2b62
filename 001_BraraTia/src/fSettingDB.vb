Public Class fSettingDB
    Inherits System.Windows.Forms.Form
End Class
