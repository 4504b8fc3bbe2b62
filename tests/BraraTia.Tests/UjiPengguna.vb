''' <summary>User Management's rename and status, and Ubah Password.</summary>
Public Class UjiPengguna
    Inherits Uji

    Private Function Nama(ByVal f As fPengguna) As String()
        ' Each row is paired with its second column, the status, for example admin|aktif.
        Return f.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text & "|" & i.SubItems(1).Text).ToArray()
    End Function

    <Fact>
    Public Sub RenameLewatTombolDanNamaTerpakaiDitolak()
        Pengguna("admin", "a", "User Management")
        Pengguna("budi", "b")
        Jalankan(Sub()
                     Mulai("admin", "a")
                     Dialog(Of fPengguna)(Sub(f)
                                              ' Pressing Button4 with no row selected gives "Pilih
                                              ' dulu usernya!".
                                              f.Button4.PerformClick()
                                              PilihBaris(f.ListView1, "budi")
                                              ' Button4 opens fRenameUser, whose handler is
                                              ' registered below, before the menu click, and the
                                              ' list already shows badu once this press returns.
                                              f.Button4.PerformClick()
                                              Assert.Equal({"admin|aktif", "badu|aktif"}, Nama(f))
                                              f.Button1.PerformClick()
                                          End Sub)
                     ' This answers the first message, and the two further answers below cover the
                     ' rename form's two refusals, three in all.
                     Jawab(DialogResult.OK)
                     Dialog(Of fRenameUser)(Sub(f)
                                                ' The rename form opens holding the selected user's
                                                ' current name.
                                                Assert.Equal("budi", f.TextBox1.Text)
                                                f.TextBox2.Text = "admin"
                                                ' A name already used by another user is refused.
                                                f.Button1.PerformClick()
                                                f.TextBox2.Text = " "
                                                ' A name of only a space is refused as empty.
                                                f.Button1.PerformClick()
                                                f.TextBox2.Text = "badu"
                                                ' Only this third attempt passes, and it renames
                                                ' budi to badu.
                                                f.Button1.PerformClick()
                                            End Sub)
                     Jawab(DialogResult.OK)
                     Jawab(DialogResult.OK)
                     ' Opening User Management from the menu sets off the whole chain of handlers
                     ' above.
                     Forms.fUtama.mUser.PerformClick()
                     Assert.Equal({"Pilih dulu usernya!", "Nama pengguna admin sudah dipakai pengguna lain!", "Nama pengguna baru tidak boleh kosong!"}, Pesan)
                 End Sub)
        ' Ordering by id shows the rename changed budi's row in place rather than adding a row.
        Assert.Equal({"admin", "badu"}, Baris("select nm_user from pengguna order by id_user"))
    End Sub

    <Fact>
    Public Sub UbahStatusBolakBalik()
        Pengguna("admin", "a", "User Management")
        Pengguna("budi", "b")
        Jalankan(Sub()
                     Mulai("admin", "a")
                     Dialog(Of fPengguna)(Sub(f)
                                              PilihBaris(f.ListView1, "budi")
                                              ' mSatus switches the selected user between aktif
                                              ' and tidak aktif and writes the change to the table
                                              ' at once, as the query inside the handler shows.
                                              f.mSatus.PerformClick()
                                              Assert.Equal({"admin|aktif", "budi|tidak aktif"}, Nama(f))
                                              Assert.Equal("tidak aktif", Baris("select status from pengguna where nm_user='budi'")(0))
                                              ' The row is selected again before the second
                                              ' switch, which sets it back to aktif.
                                              PilihBaris(f.ListView1, "budi")
                                              f.mSatus.PerformClick()
                                              Assert.Equal({"admin|aktif", "budi|aktif"}, Nama(f))
                                              f.Button1.PerformClick()
                                          End Sub)
                     Forms.fUtama.mUser.PerformClick()
                 End Sub)
        ' The table still reads aktif after the form closes, so the second switch was saved.
        Assert.Equal("aktif", Baris("select status from pengguna where nm_user='budi'")(0))
    End Sub

    <Fact>
    Public Sub UbahPasswordLaluLoginDenganPasswordBaru()
        Pengguna("kasir", "lama", "Ubah Password")
        Jalankan(Sub()
                     Mulai("kasir", "lama")
                     Dialog(Of fUbahPassword)(Sub(f)
                                                  f.TextBox1.Text = "salah" : f.TextBox2.Text = "baru" : f.TextBox3.Text = "baru"
                                                  ' A wrong old password gives the first message.
                                                  f.Button1.PerformClick()
                                                  f.TextBox1.Text = "lama" : f.TextBox3.Text = "beda"
                                                  ' The correct old password with a confirmation that
                                                  ' doesn't match gives the second message.
                                                  f.Button1.PerformClick()
                                                  f.TextBox3.Text = "baru"
                                                  ' Only with a matching confirmation is the change
                                                  ' made and "Password sudah diubah." shown.
                                                  f.Button1.PerformClick()
                                              End Sub)
                     Jawab(DialogResult.OK)
                     Jawab(DialogResult.OK)
                     Jawab(DialogResult.OK)
                     Forms.fUtama.mUbahPassword.PerformClick()

                     ' The queued answers follow the order of the messages: three OKs for the
                     ' password form, Yes to confirm logout, and OK for the failed login.
                     Jawab(DialogResult.Yes)
                     ' While logged in, mLogin asks for confirmation before logging out.
                     Forms.fUtama.mLogin.PerformClick()
                     ' The first login attempt uses the old password and must fail.
                     Dialog(Of fLogin)(Sub(f) Masuk(f, "kasir", "lama"))
                     Jawab(DialogResult.OK)
                     ' The second attempt uses the new password.
                     Dialog(Of fLogin)(Sub(f) Masuk(f, "kasir", "baru"))
                     Forms.fUtama.mLogin.PerformClick()
                     Assert.Equal({"Password lama salah!", "Password baru tidak sama!", "Password sudah diubah.", "Anda yakin ingin Logout?", "Nama pengguna atau password salah!"}, Pesan)
                     ' The menu reads &Logout again, which shows that the login with the new
                     ' password succeeded.
                     Assert.Equal("&Logout", Forms.fUtama.mLogin.Text)
                 End Sub)
    End Sub
End Class
