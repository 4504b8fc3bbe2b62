''' <summary>Database setting, backup, restore, reset and the company.</summary>
Public Class UjiControlPanel
    Inherits Uji

    ''' <summary>
    ''' A second database file beside the test one, used as the new setting, the backup target or
    ''' the restore source.
    ''' </summary>
    Private ReadOnly Lain As String = PathDB & ".lain"

    <Fact>
    Public Sub SettingDatabaseDisimpanDanDipakai()
        Pengguna("admin", "a", "Setting Database", "Data Kategori")
        ' The extra category exists only in the copy, so seeing Lain in the category list proves
        ' the app reads the newly chosen file.
        IO.File.Copy(PathDB, Lain)
        Using c As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & Lain)
            c.Open()
            Call New Mono.Data.Sqlite.SqliteCommand("insert into kategori (nm_kategori) values ('Lain')", c).ExecuteNonQuery()
        End Using
        Jalankan(Sub()
                     Mulai("admin", "a")
                     ' The dialog handler, chosen file and OK answer are all set up before the
                     ' menu click that opens the form; Button1 browses and yields Lain, and
                     ' Button2 saves.
                     Dialog(Of fSettingDB)(Sub(f)
                                               Assert.Equal(PathDB, f.TextBox1.Text)
                                               f.Button1.PerformClick()
                                               Assert.Equal(Lain, f.TextBox1.Text)
                                               f.Button2.PerformClick()
                                           End Sub)
                     PilihFile(Lain)
                     Jawab(DialogResult.OK)
                     Forms.fUtama.mSettingDB.PerformClick()
                     ' The chosen path is stored as the whole text of db.txt in Folder.
                     Assert.Equal(Lain, IO.File.ReadAllText(IO.Path.Combine(Folder, "db.txt")))
                     Dialog(Of fKategori)(Sub(f)
                                              Assert.Equal("Lain", f.ListView1.Items(0).Text)
                                              f.Button4.PerformClick()
                                          End Sub)
                     ' The category form is opened in the same run right after the change, so the
                     ' new file is used without a restart.
                     Forms.fUtama.mKategori.PerformClick()
                 End Sub)
    End Sub

    <Fact>
    Public Sub BackupSamaDenganDatabase()
        Pengguna("admin", "a", "Backup Database")
        DataContoh()
        Jalankan(Sub()
                     Mulai("admin", "a")
                     Dialog(Of fBackupDB)(Sub(f)
                                              ' The backup form starts with the current database
                                              ' path filled in.
                                              Assert.Equal(PathDB, f.TextBox1.Text)
                                              f.Button1.PerformClick()
                                              f.Button2.PerformClick()
                                          End Sub)
                     PilihFile(Lain)
                     Jawab(DialogResult.OK)
                     Forms.fUtama.mBackupDB.PerformClick()
                     Assert.Equal("Backup database sudah disimpan di " & Lain, Pesan(0))
                 End Sub)
        ' The backup must equal the database byte for byte.
        Assert.Equal(IO.File.ReadAllBytes(PathDB), IO.File.ReadAllBytes(Lain))
    End Sub

    <Fact>
    Public Sub RestoreMengembalikanDataYangDihapusSetelahBackup()
        Pengguna("admin", "a", "Restore Database")
        DataContoh()
        ' The copy is taken before the customers are deleted, so only a working restore brings Ani
        ' and Budi back.
        IO.File.Copy(PathDB, Lain)
        SQL("delete from customer")
        Jalankan(Sub()
                     Mulai("admin", "a")
                     Dialog(Of fRestoreDB)(Sub(f)
                                               f.Button1.PerformClick()
                                               f.Button2.PerformClick()
                                           End Sub)
                     PilihFile(Lain)
                     ' Yes confirms the restore and OK answers the message after it.
                     Jawab(DialogResult.Yes)
                     Jawab(DialogResult.OK)
                     Forms.fUtama.mRestoreDB.PerformClick()
                 End Sub)
        Assert.Equal({"Ani", "Budi"}, Baris("select nm_customer from customer"))
    End Sub

    <Fact>
    Public Sub ResetMengosongkanDataKecualiPengguna()
        Pengguna("admin", "a", "Reset Database")
        DataContoh()
        ' One row in each order table gives the reset transactions to clear as well as master
        ' data.
        SQL("insert into tOrder (no_order, id_customer, id_user) values ('ORD-1', 1, 1); insert into detail_order (id_order) values (1); insert into t_ambil (id_order) values (1)")
        Jalankan(Sub()
                     Mulai("admin", "a")
                     Dialog(Of fResetDB)(Sub(f) f.Button1.PerformClick())
                     Jawab(DialogResult.Yes)
                     Jawab(DialogResult.OK)
                     Forms.fUtama.mResetDB.PerformClick()
                 End Sub)
        ' The ten counts are, in order, kategori, satuan, customer, layanan, tOrder, detail_order,
        ' t_ambil, perusahaan, pengguna and akses; everything is emptied except the one user and
        ' its one access row.
        Assert.Equal({"0|0|0|0|0|0|0|0|1|1"}, Baris("select (select count(*) from kategori), (select count(*) from satuan), (select count(*) from customer), (select count(*) from layanan), " &
                                                  "(select count(*) from tOrder), (select count(*) from detail_order), (select count(*) from t_ambil), (select count(*) from perusahaan), " &
                                                  "(select count(*) from pengguna), (select count(*) from akses)"))
    End Sub

    <Fact>
    Public Sub PerusahaanDisimpanLaluTercetakDiNota()
        Pengguna("admin", "a", "Setting Perusahaan", "Data Order")
        DataContoh()
        Jalankan(Sub()
                     Mulai("admin", "a")
                     Dialog(Of fPerusahaan)(Sub(f)
                                                ' The company form starts with the sample company
                                                ' name.
                                                Assert.Equal("Laundry Bersih", f.TextBox1.Text)
                                                f.TextBox1.Text = "Laundry Wangi" : f.TextBox2.Text = "Jl. Dago 9" : f.TextBox3.Text = "022-999"
                                                f.Button1.PerformClick()
                                            End Sub)
                     Jawab(DialogResult.OK)
                     Forms.fUtama.mPerusahaan.PerformClick()

                     ' An order for Ani with one unit of Cuci is saved so that a receipt is
                     ' printed under the new company header.
                     Forms.fUtama.mOrder.PerformClick()
                     Dialog(Of fDaftarPelanggan)(Sub(d) PilihBaris(d.ListView1, "Ani", "OnDoubleClick"))
                     Forms.fOrder.Button8.PerformClick()
                     Forms.fOrder.ComboBox1.SelectedItem = "Cuci"
                     Forms.fOrder.TextBox7.Text = "1"
                     Forms.fOrder.Button1.PerformClick()
                     Forms.fOrder.Button7.PerformClick()
                 End Sub)
        ' The company stays a single row with id 1, now holding the edited values.
        Assert.Equal({"1|Laundry Wangi|Jl. Dago 9|022-999"}, Baris("select * from perusahaan"))
        ' The receipt must begin with the saved name, address and phone, one per line.
        Assert.StartsWith("Laundry Wangi" & Environment.NewLine & "Jl. Dago 9" & Environment.NewLine & "022-999" & Environment.NewLine, Cetakan.ToString())
    End Sub
End Class
