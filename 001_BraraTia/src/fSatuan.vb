''' <summary>
''' Sets Tabel and Judul to the unit table and its title, after InitializeComponent has built the
''' controls.
''' </summary>
Public Class fSatuan

    Public Sub New()
        InitializeComponent()
        Tabel = "satuan"
        Judul = "Satuan"
    End Sub
End Class
