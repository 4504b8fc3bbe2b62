''' <summary>
''' Edits the database path kept in the FileDbTxt file. Showing the form reads the path, the browse
''' button fills the box from a file dialog, and saving writes the trimmed path back.
''' </summary>
Public Class fSettingDB

    Private Sub fSettingDB_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        ' ReadAllText throws if the file is missing. The text is trimmed so that a trailing
        ' newline does not reach the box.
        If Visible Then TextBox1.Text = IO.File.ReadAllText(FileDbTxt).Trim()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Cancelling the dialog leaves the box as it was.
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then TextBox1.Text = OpenFileDialog1.FileName
    End Sub

    ''' <summary>The path goes into db.txt, so the next Koneksi opens that database.</summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If Trim(TextBox1.Text) = "" Then MsgBox("Lokasi database tidak boleh kosong!", MsgBoxStyle.Exclamation, "Perhatian!") : Exit Sub
        ' Only emptiness is checked, so a path to a file that does not exist is still saved.
        IO.File.WriteAllText(FileDbTxt, Trim(TextBox1.Text))
        MsgBox("Setting database sudah disimpan.", MsgBoxStyle.Information, "Informasi")
        Me.Close()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub
End Class
