' Stand-in for the VB6 Printer of Visual Basic PowerPacks, which cannot be had here. The printer
' is a device, so each printed line is written to standard output, where the receipt is read.
Namespace Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
    Public Class Printer
        Public CurrentX As Single
        Public CurrentY As Single
        Public FontName As String
        Public FontSize As Single
        Public FontBold As Boolean

        Public Sub Print(ByVal ParamArray args() As Object)
            Console.WriteLine(String.Concat(args))
        End Sub

        Public Sub EndDoc()
            Console.Out.Flush()
        End Sub
    End Class
End Namespace
