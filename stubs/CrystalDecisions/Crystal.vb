' Stand-in for Crystal Reports, which cannot be had here and is a renderer. The viewer shows the
' report's name and its selection formula as text; the report classes are the project's own.
Namespace CrystalDecisions.CrystalReports.Engine
    Public Class ReportDocument
        Public Sub SetDatabaseLogon(ByVal user As String, ByVal password As String)
        End Sub
    End Class
End Namespace

Namespace CrystalDecisions.Windows.Forms
    Public Class CrystalReportViewer
        Inherits System.Windows.Forms.Label
        Private Report As Object
        Private Formula As String = ""

        Public Property ReportSource As Object
            Get
                Return Report
            End Get
            Set(ByVal value As Object)
                Report = value
                Tampilkan()
            End Set
        End Property

        Public Property SelectionFormula As String
            Get
                Return Formula
            End Get
            Set(ByVal value As String)
                Formula = value
                Tampilkan()
            End Set
        End Property

        Private Sub Tampilkan()
            Text = If(Report Is Nothing, "", Report.GetType().Name) & vbCrLf & Formula
        End Sub
    End Class
End Namespace
