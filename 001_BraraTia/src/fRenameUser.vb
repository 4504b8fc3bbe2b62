''' <summary>
''' Renames one user. The caller sets id_user and nm_user before showing the form. Saving first
''' counts the other users holding the new name, and only then writes the name into that user's
''' pengguna row.
''' </summary>
Public Class fRenameUser
    ''' <summary>
    ''' Must be set before Show, because the save finds the row by this value.
    ''' </summary>
    Public id_user As Integer
    Public nm_user As String

    Private Sub fRenameUser_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Not Visible Then Exit Sub
        TextBox1.Text = nm_user
        TextBox2.Text = ""
        TextBox2.Focus()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>Saves the new name of id_user; it must not be empty or another user's name.</summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The name is trimmed here, and the same trimmed text is checked and saved.
        If Trim(TextBox2.Text) = "" Then MsgBox("Nama pengguna baru tidak boleh kosong!", MsgBoxStyle.Exclamation, "Perhatian!") : TextBox2.Focus() : Exit Sub

        Call Koneksi()
        rs = New ADODB.Recordset
        ' The id_user<>? condition excludes the user's own row, so saving an unchanged name counts
        ' 0 and goes through.
        rs.Open(Perintah("Select count(*) From pengguna Where nm_user=? and id_user<>?", Trim(TextBox2.Text), id_user), , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        If rs(0).Value <> 0 Then
            ' Each early exit calls PutusKoneksi first, so every Koneksi is paired with a close.
            Call PutusKoneksi()
            MsgBox("Nama pengguna " & Trim(TextBox2.Text) & " sudah dipakai pengguna lain!", MsgBoxStyle.Exclamation, "Perhatian!")
            TextBox2.Focus()
            Exit Sub
        End If
        rs = New ADODB.Recordset
        rs.Open(Perintah("Select * From pengguna Where id_user=?", id_user), , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        ' Column 1 is the name, by position; an id_user that matches no row leaves rs at EOF, and
        ' setting the field raises an error.
        rs.Fields(1).Value = Trim(TextBox2.Text)
        rs.Update()
        Call PutusKoneksi()
        Me.Close()
    End Sub
End Class
