''' <summary>
''' Changes the password of the user whose id is IdUserAktif. The three boxes are cleared each time
''' the form is shown. Saving checks the new pair first, then checks the old password against the
''' stored one, and only then writes the new password.
''' </summary>
Public Class fUbahPassword

    Private Sub fUbahPassword_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Not Visible Then Exit Sub
        TextBox1.Text = ""
        TextBox2.Text = ""
        TextBox3.Text = ""
        TextBox1.Focus()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>The logged-in user's new password, saved once the old one is right and the new one typed twice alike.</summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The mismatch check comes before Koneksi, so a typing error needs no connection.
        If TextBox2.Text <> TextBox3.Text Then MsgBox("Password baru tidak sama!", MsgBoxStyle.Exclamation, "Perhatian!") : TextBox3.Focus() : Exit Sub

        Call Koneksi()
        rs = New ADODB.Recordset
        ' If IdUserAktif matches no row, rs is at EOF and reading rs(2) raises an error.
        rs.Open(Perintah("Select * From pengguna Where id_user=?", IdUserAktif), , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        ' Column 2 holds the password, and it is compared exactly with the untrimmed old entry.
        If rs(2).Value <> TextBox1.Text Then
            Call PutusKoneksi()
            MsgBox("Password lama salah!", MsgBoxStyle.Exclamation, "Perhatian!")
            TextBox1.Focus()
            Exit Sub
        End If
        ' The same row that was just checked is updated, so only that one user's password changes.
        rs.Fields(2).Value = TextBox2.Text
        rs.Update()
        Call PutusKoneksi()
        MsgBox("Password sudah diubah.", MsgBoxStyle.Information, "Informasi")
        Me.Close()
    End Sub
End Class
