''' <summary>
''' Logs a user in by name and password. A match with status 'aktif' stores the user's id and name
''' in ModulKoneksi. CekAkses then checks these against akses before opening menus.
''' </summary>
Public Class fLogin

    Private Sub fLogin_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        ' Each showing starts with empty boxes and the cursor in the name box.
        If Not Visible Then Exit Sub
        TextBox1.Text = ""
        TextBox2.Text = ""
        TextBox1.Focus()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The name picks the user; the password must match and the status be 'aktif'. Only then are
    ''' IdUserAktif and NmUserAktifLogin set and fUtama's captions switched to Logout.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Call Koneksi()
        rs = New ADODB.Recordset
        rs.Open(Perintah("Select * From pengguna Where nm_user=?", TextBox1.Text), , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        ' OrElse stops at EOF, so the password field is read only when a row was found; an unknown
        ' name and a wrong password give the same message.
        If rs.EOF OrElse rs(2).Value <> TextBox2.Text Then
            Call PutusKoneksi()
            MsgBox("Nama pengguna atau password salah!", MsgBoxStyle.Exclamation, "Perhatian!")
            TextBox2.Text = ""
            TextBox1.Focus()
            Exit Sub
        End If
        If rs(3).Value <> "aktif" Then
            ' The connection is closed on each exit before the message, as it is on success.
            Call PutusKoneksi()
            MsgBox("Pengguna " & TextBox1.Text & " tidak aktif. Hubungi administrator!", MsgBoxStyle.Exclamation, "Perhatian!")
            Exit Sub
        End If
        IdUserAktif = rs(0).Value
        NmUserAktifLogin = rs(1).Value
        Call PutusKoneksi()
        With fUtama
            .mLogin.Text = "&Logout"
            .tLogin.Text = "Logout"
            .Text = "BraraTia - " & NmUserAktifLogin
        End With
        Me.Close()
    End Sub
End Class
