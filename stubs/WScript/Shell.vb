' Stand-in for the Windows shell's WScript.Shell, which has no COM here: CreateObject finds this
' class by its ProgId. A shortcut is saved as a small file at its path naming its target.
Imports System.Runtime.InteropServices

Namespace WScript
    <ProgId("WScript.Shell")>
    Public Class Shell
        Public Function CreateShortcut(ByVal Path As String) As Shortcut
            Return New Shortcut With {.FullName = Path}
        End Function
    End Class

    Public Class Shortcut
        Public FullName As String
        Public TargetPath As String
        Public WindowStyle As Integer

        Public Sub Save()
            Dim Nama As String = FullName.Replace("\"c, IO.Path.DirectorySeparatorChar)
            IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(Nama))
            IO.File.WriteAllText(Nama, "[InternetShortcut]" & vbCrLf & "URL=file:///" & TargetPath & vbCrLf)
        End Sub
    End Class
End Namespace
