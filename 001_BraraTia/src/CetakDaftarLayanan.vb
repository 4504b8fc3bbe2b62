''' <summary>
''' The report of the Daftar Layanan list, shown in its viewer form.
''' </summary>
Public Class CetakDaftarLayanan
    Inherits CrystalDecisions.CrystalReports.Engine.ReportDocument
End Class
