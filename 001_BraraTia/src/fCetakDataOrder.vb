''' <summary>
''' A form that declares no members or event handlers of its own.
''' </summary>
Public Class fCetakDataOrder

End Class
