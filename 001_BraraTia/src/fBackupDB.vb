''' <summary>
''' Shows the database path and copies the database file to a location the user picks.
''' </summary>
Public Class fBackupDB

    Private Sub fBackupDB_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        ' The path is read again from db.txt each time the form is shown.
        If Visible Then TextBox1.Text = PathDatabase()
    End Sub

    ''' <summary>The database file is copied to the file the user picks.</summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        SaveFileDialog1.FileName = "Backup BraraTia " & Format(Now, "yyyy-MM-dd") & ".mdb"
        If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        ' Overwrite is on, so picking an existing file replaces it; cancelling the dialog returns
        ' before this line.
        IO.File.Copy(PathDatabase(), SaveFileDialog1.FileName, True)
        MsgBox("Backup database sudah disimpan di " & SaveFileDialog1.FileName, MsgBoxStyle.Information, "Informasi")
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
