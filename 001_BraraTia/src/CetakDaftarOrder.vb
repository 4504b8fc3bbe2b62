''' <summary>
''' The report of the Daftar Order list, shown in its viewer form.
''' </summary>
Public Class CetakDaftarOrder
    Inherits CrystalDecisions.CrystalReports.Engine.ReportDocument
End Class
