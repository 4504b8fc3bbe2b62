''' <summary>
''' Restores the database by copying a file. Each showing displays the target path from
''' PathDatabase, and the restore button copies the chosen file over that path after a confirmation.
''' </summary>
Public Class fRestoreDB

    Private Sub fRestoreDB_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Visible Then TextBox1.Text = PathDatabase()
    End Sub

    ''' <summary>After a confirmation, the backup the user picks is copied over the database file.</summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        If MsgBox("Data sekarang akan diganti dengan data dari " & OpenFileDialog1.FileName & ". Lanjutkan?", MsgBoxStyle.YesNo, "Konfirmasi") = MsgBoxResult.No Then Exit Sub
        ' Overwrite is True, so the existing file is replaced. If the copy fails, the exception
        ' leaves the handler before the message. The form stays open afterwards.
        IO.File.Copy(OpenFileDialog1.FileName, PathDatabase(), True)
        MsgBox("Restore database selesai.", MsgBoxStyle.Information, "Informasi")
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
