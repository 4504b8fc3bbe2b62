''' <summary>The master data forms, opened from their menus.</summary>
Public Class UjiMaster
    Inherits Uji

    ''' <summary>Kategori and Satuan: every control whole, an empty name refused, two added, one changed, one deleted.</summary>
    Private Sub UjiNama(Of T As Form)(ByVal Menu As Func(Of fUtama, ToolStripMenuItem), ByVal Akses As String, ByVal Tabel As String)
        ' The admin account gets only the one access right being tested, so opening the menu works
        ' only because that right is granted.
        Pengguna("admin", "a", Akses)
        Jalankan(Sub()
                     Mulai("admin", "a")
                     ' The handler runs on the T form that the menu click further down opens, so
                     ' every step inside it happens during that click.
                     Dialog(Of T)(Sub(f)
                                      Dim Teks As TextBox = f.Controls("TextBox1"), Lv As ListView = f.Controls("ListView1")
                                      For Each c As Control In f.Controls
                                          ' Bounds and ClientRectangle are both in the form's
                                          ' client coordinates, so any control that overlaps the
                                          ' edge, even partly, fails here.
                                          Assert.True(f.ClientRectangle.Contains(c.Bounds), c.Name & " is cut off")
                                      Next
                                      ' Pressing Button1 while TextBox1 is still empty is refused,
                                      ' and it is the only press in this handler that raises a
                                      ' message.
                                      CType(f.Controls("Button1"), Button).PerformClick()
                                      ' Kiloan and Potong are added in that order, so the list
                                      ' then holds two rows.
                                      Teks.Text = "Kiloan" : CType(f.Controls("Button1"), Button).PerformClick()
                                      Teks.Text = "Potong" : CType(f.Controls("Button1"), Button).PerformClick()
                                      ' Once Kiloan is selected, Button2 stores the new text
                                      ' against that row, renaming it to Kiloan Kilat instead of
                                      ' adding a third row.
                                      PilihBaris(Lv, "Kiloan")
                                      Teks.Text = "Kiloan Kilat" : CType(f.Controls("Button2"), Button).PerformClick()
                                      ' Button3 deletes the selected row, which is now Potong.
                                      PilihBaris(Lv, "Potong")
                                      CType(f.Controls("Button3"), Button).PerformClick()
                                      ' The single remaining item proves both that the rename
                                      ' replaced Kiloan and that the delete removed Potong.
                                      Assert.Equal({"Kiloan Kilat"}, Lv.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                                      CType(f.Controls("Button4"), Button).PerformClick()
                                  End Sub)
                     ' One answer is queued for the one message expected, before the click that
                     ' raises it.
                     Jawab(DialogResult.OK)
                     ' Menu picks the item off the main form, and clicking it opens T, which
                     ' triggers the handler registered above.
                     Menu(Forms.fUtama).PerformClick()
                     Assert.Single(Pesan)
                     ' The check uses only the end of the message because its opening words depend
                     ' on the form being tested.
                     Assert.EndsWith("tidak boleh kosong!", Pesan(0))
                 End Sub)
        ' Each row comes back as its columns joined by "|", and index 1 is the second column, so a
        ' row such as x|Kiloan Kilat yields Kiloan Kilat.
        Assert.Equal({"Kiloan Kilat"}, Baris("select * from " & Tabel).Select(Function(r) r.Split("|"c)(1)))
    End Sub

    <Fact>
    Public Sub KategoriDitambahDiubahDihapus()
        ' The menu accessor, the access right and the table name are the only things that differ
        ' between the two master forms.
        UjiNama(Of fKategori)(Function(u) u.mKategori, "Data Kategori", "kategori")
    End Sub

    <Fact>
    Public Sub SatuanDitambahDiubahDihapus()
        UjiNama(Of fSatuan)(Function(u) u.mSatuan, "Data Satuan", "satuan")
    End Sub
    <Fact>
    Public Sub PelangganDitambahDiubahDihapusLaluTampilDiLaporan()
        ' Both rights are granted because the test opens the data form and then the report.
        Pengguna("admin", "a", "Data Pelanggan", "Report Daftar Pelanggan")
        Jalankan(Sub()
                     Mulai("admin", "a")
                     Forms.fUtama.mPelanggan.PerformClick()
                     Dim f As fKustomer = Forms.fKustomer
                     ' The customer form has to open as an MDI child of the main form, not as a
                     ' separate window.
                     Assert.Same(Forms.fUtama, f.MdiParent)
                     Jawab(DialogResult.OK)
                     ' Pressing Button1 with every field blank gives the "Nama Pelanggan tidak
                     ' boleh kosong!" message, which is answered by the Jawab just before it.
                     f.Button1.PerformClick()
                     For Each Nama As String In {"Ani", "Budi"}
                         f.TextBox1.Text = Nama : f.TextBox2.Text = "Jl. Mawar 1" : f.TextBox3.Text = "Bandung"
                         f.TextBox4.Text = "40111" : f.TextBox5.Text = "0221234"
                         f.Button1.PerformClick()
                     Next
                     ' Selecting a row loads its fields back into the text boxes, as the city
                     ' check on the next line confirms.
                     PilihBaris(f.ListView1, "Ani")
                     Assert.Equal("Bandung", f.TextBox3.Text)
                     f.TextBox2.Text = "Jl. Melati 2"
                     f.Button2.PerformClick()
                     PilihBaris(f.ListView1, "Budi")
                     f.Button3.PerformClick()
                     ' Only the blank-name message appears, so the add, update and delete steps
                     ' all ran without a message.
                     Assert.Equal({"Nama Pelanggan tidak boleh kosong!"}, Pesan)

                     Forms.fUtama.mLapPelanggan.PerformClick()
                     ' The report's first row shows the name and the address as changed, not the
                     ' original Jl. Mawar 1.
                     Assert.Equal({"Ani", "Jl. Melati 2"}, Forms.fRptDaftarPelanggan.ListView1.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem).Take(2).Select(Function(i) i.Text))
                     Assert.Equal(1, Forms.fRptDaftarPelanggan.ListView1.Items.Count)
                 End Sub)
        ' Ani was added first, so she keeps id 1 and her row stores the edited address.
        Assert.Equal({"1|Ani|Jl. Melati 2|Bandung|40111|0221234"}, Baris("select * from customer"))
    End Sub

    <Fact>
    Public Sub LayananDitambahDiubahDihapusLaluTampilDiLaporan()
        Pengguna("admin", "a", "Data Layanan", "Report Daftar Layanan")
        ' One category and one unit are seeded, so the combo boxes have Kiloan and kg to choose
        ' from and both get id 1.
        SQL("insert into kategori (nm_kategori) values ('Kiloan'); insert into satuan (nm_satuan) values ('kg')")
        Jalankan(Sub()
                     Mulai("admin", "a")
                     Forms.fUtama.tLayanan.PerformClick()
                     Dim f As fLayanan = Forms.fLayanan
                     Jawab(DialogResult.OK)
                     ' With every field blank, Button1 gives the first message, about the empty
                     ' name.
                     f.Button1.PerformClick()
                     f.TextBox1.Text = "Cuci"
                     Jawab(DialogResult.OK)
                     ' With a name but no category or unit chosen, the second message is raised,
                     ' so two answers are queued in total.
                     f.Button1.PerformClick()
                     For Each Nama As String In {"Cuci", "Setrika"}
                         f.TextBox1.Text = Nama : f.TextBox2.Text = Nama & " pakaian"
                         ' The combo boxes are set by item text, so this depends on the seeded
                         ' names.
                         f.ComboBox1.SelectedItem = "Kiloan" : f.ComboBox2.SelectedItem = "kg" : f.TextBox3.Text = "5000"
                         f.Button1.PerformClick()
                     Next
                     PilihBaris(f.ListView1, "Cuci")
                     Assert.Equal("5000", f.TextBox3.Text)
                     f.TextBox3.Text = "7000"
                     f.Button2.PerformClick()
                     PilihBaris(f.ListView1, "Setrika")
                     f.Button3.PerformClick()
                     Assert.Equal({"Nama Layanan tidak boleh kosong!", "Kategori dan Satuan harus dipilih!"}, Pesan)

                     Forms.fUtama.mLapLayanan.PerformClick()
                     ' The report shows the price with a thousands separator, 7000 as 7,000, while
                     ' the table keeps the plain number.
                     Assert.Equal({"Cuci", "Cuci pakaian", "Kiloan", "kg", "7,000"}, Forms.fRptDaftarLayanan.ListView1.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem).Take(5).Select(Function(i) i.Text))
                     Assert.Equal(1, Forms.fRptDaftarLayanan.ListView1.Items.Count)
                 End Sub)
        ' The columns are id, name, description, category id, unit id and price, and Setrika is
        ' gone after its delete.
        Assert.Equal({"1|Cuci|Cuci pakaian|1|1|7000"}, Baris("select * from layanan"))
    End Sub
End Class
