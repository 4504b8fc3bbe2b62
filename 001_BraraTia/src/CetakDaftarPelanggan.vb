''' <summary>
''' The report of the Daftar Pelanggan list, shown in its viewer form.
''' </summary>
Public Class CetakDaftarPelanggan
    Inherits CrystalDecisions.CrystalReports.Engine.ReportDocument
End Class
