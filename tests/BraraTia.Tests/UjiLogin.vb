''' <summary>The start, the first run, login and logout, and the menu access.</summary>
Public Class UjiLogin
    Inherits Uji

    <Fact>
    Public Sub MulaiPertamaMembukaUserManagementSampaiAdaAdminLaluLogin()
        Jalankan(Sub()
                     ' With no user yet, user management comes up after the About box instead of
                     ' the login form.
                     Dialog(Of fAboutMe)(Sub(f) f.Button1.PerformClick())
                     ' Closing user management while it is empty is refused with Pesan(0) and the
                     ' form appears again.
                     Dialog(Of fPengguna)(Sub(f) f.Button1.PerformClick())
                     Jawab(DialogResult.OK)
                     Dialog(Of fPengguna)(Sub(f) f.Button3.PerformClick())
                     Dialog(Of fTambahUser)(Sub(f)
                                                f.TextBox1.Text = "admin"
                                                f.TextBox2.Text = "rahasia"
                                                f.TextBox3.Text = "rahasia"
                                                f.Button1.PerformClick()
                                            End Sub)
                     ' Closing with a user who has no access is refused with Pesan(1); only after
                     ' User Management is granted does closing lead on to fLogin.
                     Dialog(Of fPengguna)(Sub(f) f.Button1.PerformClick())
                     Jawab(DialogResult.OK)
                     Dialog(Of fPengguna)(Sub(f)
                                              PilihBaris(f.ListView1, "admin")
                                              f.Button5.PerformClick()
                                          End Sub)
                     Dialog(Of fAksesUser)(Sub(f)
                                               f.CheckedListBox1.SetItemChecked(f.CheckedListBox1.Items.IndexOf("User Management"), True)
                                               f.Button1.PerformClick()
                                           End Sub)
                     Jawab(DialogResult.OK)
                     Dialog(Of fPengguna)(Sub(f) f.Button1.PerformClick())
                     Dialog(Of fLogin)(Sub(f) Masuk(f, "admin", "rahasia"))
                     Forms.fUtama.Show()

                     Assert.StartsWith("Anda belum memasukkan nama pengguna", Pesan(0))
                     Assert.StartsWith("Pengguna belum anda berikan hak akses", Pesan(1))
                     Assert.Equal("&Logout", Forms.fUtama.mLogin.Text)
                     Assert.Equal("Logout", Forms.fUtama.tLogin.Text)
                     ' The logged-in name is what the main window's menus and later checks use.
                     Assert.Equal("admin", NmUserAktifLogin)
                 End Sub)
        ' The new user is stored with status aktif, which the inactive-user check in the next test
        ' relies on.
        Assert.Equal("aktif", SQL("select status from pengguna where nm_user='admin'")(0)(0))
    End Sub

    <Fact>
    Public Sub LoginDitolakUntukPasswordSalahDanPenggunaTidakAktif()
        Pengguna("admin", "rahasia", "User Management")
        Pengguna("budi", "budi")
        ' budi is made inactive so that the second login attempt hits that check.
        SQL("update pengguna set status='tidak aktif' where nm_user='budi'")
        Jalankan(Sub()
                     Dialog(Of fAboutMe)(Sub(f) f.Button1.PerformClick())
                     ' Each refused attempt shows a message answered with OK and then the login
                     ' form again; IdUserAktif stays 0 until admin, id 1, gets in.
                     Dialog(Of fLogin)(Sub(f) Masuk(f, "admin", "salah"))
                     Jawab(DialogResult.OK)
                     Dialog(Of fLogin)(Sub(f) Masuk(f, "budi", "budi"))
                     Jawab(DialogResult.OK)
                     Dialog(Of fLogin)(Sub(f)
                                           Assert.Equal("&Login", Forms.fUtama.mLogin.Text)
                                           Assert.Equal(0, IdUserAktif)
                                           Masuk(f, "admin", "rahasia")
                                       End Sub)
                     Forms.fUtama.Show()

                     Assert.Equal({"Nama pengguna atau password salah!", "Pengguna budi tidak aktif. Hubungi administrator!"}, Pesan)
                     Assert.Equal("&Logout", Forms.fUtama.mLogin.Text)
                     Assert.Equal(1, IdUserAktif)
                 End Sub)
    End Sub

    <Fact>
    Public Sub KeluarDitolakSelamaLoginDanLogoutSetelahYa()
        Pengguna("admin", "rahasia", "User Management")
        Jalankan(Sub()
                     Mulai("admin", "rahasia")
                     ' Exit while logged in is refused with a message, and the main window stays
                     ' visible.
                     Jawab(DialogResult.OK)
                     Forms.fUtama.mKeluar.PerformClick()
                     Assert.True(Forms.fUtama.Visible)

                     ' No to the logout question keeps the session; Yes sets IdUserAktif back to 0
                     ' and turns the menus back to Login, so the question appears twice in Pesan.
                     Jawab(DialogResult.No)
                     Forms.fUtama.tLogin.PerformClick()
                     Assert.Equal("&Logout", Forms.fUtama.mLogin.Text)
                     Jawab(DialogResult.Yes)
                     Forms.fUtama.mLogin.PerformClick()
                     Assert.Equal({"Tolong Logout dahulu sebelum keluar...", "Anda yakin ingin Logout?", "Anda yakin ingin Logout?"}, Pesan)
                     Assert.Equal("&Login", Forms.fUtama.mLogin.Text)
                     Assert.Equal("Login", Forms.fUtama.tLogin.Text)
                     Assert.Equal(0, IdUserAktif)

                     ' Once logged out, exit hides the main window with no further prompt.
                     Forms.fUtama.tKeluar.PerformClick()
                     Assert.False(Forms.fUtama.Visible)
                 End Sub)
    End Sub

    <Fact>
    Public Sub MenuHanyaTerbukaDenganHakAkses()
        Pengguna("admin", "rahasia", "User Management")
        Jalankan(Sub()
                     ' Mulai with no arguments leaves nobody logged in, so the user menu is
                     ' refused with the not-logged-in message.
                     Mulai()
                     Jawab(DialogResult.OK)
                     Forms.fUtama.mUser.PerformClick()

                     Dialog(Of fLogin)(Sub(f) Masuk(f, "admin", "rahasia"))
                     ' While logged out, the login menu opens fLogin.
                     Forms.fUtama.mLogin.PerformClick()
                     Jawab(DialogResult.OK)
                     ' admin lacks Report Daftar Layanan, so the access message appears and no MDI
                     ' child opens.
                     Forms.fUtama.mLapLayanan.PerformClick()
                     Assert.Empty(Forms.fUtama.MdiChildren)

                     Dialog(Of fPengguna)(Sub(f)
                                              Assert.Equal("admin", f.ListView1.Items(0).Text)
                                              f.Button1.PerformClick()
                                          End Sub)
                     ' User Management is granted, so this toolbar button opens fPengguna.
                     Forms.fUtama.tPengguna.PerformClick()
                     Assert.Equal({"Anda belum login. Silahkan login terlebih dahulu!", "Anda tidak mempunyai hak akses ke menu Report Daftar Layanan!"}, Pesan)
                 End Sub)
    End Sub
    <Fact>
    Public Sub TambahUserMenolakNamaKosongPasswordBedaDanNamaAdaLaluAksesTerbaca()
        Pengguna("admin", "a", "User Management", "Data Order")
        Jalankan(Sub()
                     Mulai("admin", "a")
                     Dialog(Of fPengguna)(Sub(f)
                                              f.Button3.PerformClick()
                                              ' The add-user form handled below opens inside this
                                              ' Button3 click, so budi is already listed when the
                                              ' click returns.
                                              Assert.Equal({"admin", "budi"}, f.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                                              PilihBaris(f.ListView1, "admin")
                                              f.Button5.PerformClick()
                                              f.Button1.PerformClick()
                                          End Sub)
                     Dialog(Of fTambahUser)(Sub(t)
                                                ' Four saves are tried: an empty name, passwords x
                                                ' and y, the existing name admin, and then budi with
                                                ' x, which succeeds.
                                                t.Button1.PerformClick()
                                                t.TextBox1.Text = "admin" : t.TextBox2.Text = "x" : t.TextBox3.Text = "y"
                                                t.Button1.PerformClick()
                                                t.TextBox3.Text = "x"
                                                t.Button1.PerformClick()
                                                t.TextBox1.Text = "budi"
                                                t.Button1.PerformClick()
                                            End Sub)
                     ' One OK for each of the three refusal messages.
                     Jawab(DialogResult.OK)
                     Jawab(DialogResult.OK)
                     Jawab(DialogResult.OK)
                     Dialog(Of fAksesUser)(Sub(a)
                                               ' The access form for admin shows exactly the two
                                               ' menus granted to it ticked.
                                               Assert.Equal({"Data Order", "User Management"}, a.CheckedListBox1.CheckedItems.Cast(Of String))
                                               a.Button2.PerformClick()
                                           End Sub)
                     Forms.fUtama.mUser.PerformClick()
                     Assert.Equal({"Nama pengguna tidak boleh kosong!", "Password tidak sama!", "Nama pengguna admin sudah ada!"}, Pesan)
                 End Sub)
        ' Only budi is added, with password x; the refused attempts store nothing.
        Assert.Equal({"admin|a|aktif", "budi|x|aktif"}, Baris("select nm_user, password, status from pengguna"))
    End Sub
End Class
