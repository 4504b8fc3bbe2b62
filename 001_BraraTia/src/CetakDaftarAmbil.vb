''' <summary>
''' The report of the Daftar Ambil list, shown in its viewer form.
''' </summary>
Public Class CetakDaftarAmbil
    Inherits CrystalDecisions.CrystalReports.Engine.ReportDocument
End Class
