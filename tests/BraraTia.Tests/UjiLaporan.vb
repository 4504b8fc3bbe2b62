''' <summary>Hak Cipta and the reports: list, each search, and each Cetak to the viewer.</summary>
Public Class UjiLaporan
    Inherits Uji

    ''' <summary>
    ''' Expected when the start date is after the end date, both on search and on Cetak.
    ''' </summary>
    Private Const Terbalik As String = "Tanggal Awal tidak boleh lebih besar dari tanggal akhir!"
    ''' <summary>
    ''' Expected when Cetak is pressed while the list is filtered by customer address; vbCr joins
    ''' the two sentences.
    ''' </summary>
    Private Const TakMuat As String = "Maaf, tidak bisa mencetak berdasarkan alamat pelanggan. " & vbCr & "Ini disebabkan karena kertasnya tidak muat. "

    ''' <summary>Besides the sample orders, ORD-3 of Budi made on the 10th at 20:50 and collected on
    ''' the 12th at 08:30, so each filter has a row to keep out.</summary>
    Public Sub New()
        DataContoh()
        DataOrder()
        ' Time-only columns use the 1899-12-30 base date, the zero day of OLE Automation dates, so
        ' only their time part matters.
        SQL("insert into tOrder (no_order, tgl_order, jam_order, id_customer, id_user, total_harga, total_bayar, status_ambil) values ('ORD-3', '2026-12-10 00:00:00', '1899-12-30 20:50:00', 2, 1, 5000, 5000, 'Sudah Ambil');" &
            "insert into t_ambil (no_nota, id_order, tgl_ambil, jam_ambil, id_user) values ('ORD-2', 2, '2026-12-15 11:40:00', '1899-12-30 11:40:00', 1), ('ORD-3', 3, '2026-12-12 08:30:00', '1899-12-30 08:30:00', 1)")
        ' admin gets only the four report menus, which are all that these tests open.
        Pengguna("admin", "a", "Report Daftar Layanan", "Report Daftar Pelanggan", "Report Daftar Order", "Report Daftar Pengambilan")
    End Sub

    Private Shared Function Kontrol(Of T As Control)(ByVal f As Form, ByVal Nama As String) As T
        ' Finds the control by name anywhere in the form's nested containers and takes the first
        ' match; a missing name throws IndexOutOfRangeException.
        Return CType(f.Controls.Find(Nama, True)(0), T)
    End Function

    Private Shared Function Daftar(ByVal f As Form, Optional ByVal Kolom As Integer = 0) As String()
        ' Kolom picks the subitem, where 0 is the item text itself.
        Return Kontrol(Of ListView)(f, "ListView1").Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(Kolom).Text).ToArray()
    End Function

    ''' <summary>Picks the search choice, types the keyword, presses Cari and gives the list.</summary>
    Private Shared Function Cari(ByVal f As Form, ByVal Pilihan As Integer, Optional ByVal Kata As String = "") As String()
        Kontrol(Of ComboBox)(f, "ComboBox1").SelectedIndex = Pilihan
        Kontrol(Of TextBox)(f, "TextBox1").Text = Kata
        Kontrol(Of Button)(f, "Button1").PerformClick()
        Return Daftar(f)
    End Function

    ''' <summary>Picks Periode with the two dates and presses Cari.</summary>
    Private Shared Function Periode(ByVal f As Form, ByVal Awal As Date, ByVal Akhir As Date) As String()
        ' Choice 3 of ComboBox1 is the search by period between the two date pickers.
        Kontrol(Of ComboBox)(f, "ComboBox1").SelectedIndex = 3
        Kontrol(Of DateTimePicker)(f, "DateTimePicker1").Value = Awal
        Kontrol(Of DateTimePicker)(f, "DateTimePicker2").Value = Akhir
        Kontrol(Of Button)(f, "Button1").PerformClick()
        Return Daftar(f)
    End Function

    ''' <summary>Runs the steps under a culture that writes the month first.</summary>
    Private Shared Function BulanDulu(Of T)(ByVal Langkah As Func(Of T)) As T
        ' The culture is restored in Finally, so a failing step does not leave en-US on the thread
        ' for later tests.
        Dim Asal As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Try
            Return Langkah()
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = Asal
        End Try
    End Function

    Private Function Viewers() As Form()
        ' Report viewers are found among the main window's MDI children by the fCetakData name
        ' prefix.
        Return Forms.fUtama.MdiChildren.Where(Function(c) c.Name.StartsWith("fCetakData")).ToArray()
    End Function

    ''' <summary>Presses Cetak and gives the text of the new viewer, which shows the report and its
    ''' filter, or Nothing when no viewer opened.</summary>
    Private Function Cetak(ByVal f As Form) As String
        ' Counting viewers before and after the click tells a refused Cetak, which opens no viewer
        ' and gives Nothing, from one that opened a viewer; the last child is taken as the new
        ' one.
        Dim Sebelum As Integer = Viewers().Length
        Kontrol(Of Button)(f, "Button3").PerformClick()
        If Viewers().Length = Sebelum Then Return Nothing
        Dim v As Form = Viewers().Last()
        Assert.Same(Forms.fUtama, v.MdiParent)
        ' The viewer fills its window with one control whose text is the report name, a CrLf and
        ' the filter, with an empty filter when unfiltered.
        Assert.Equal(DockStyle.Fill, v.Controls(0).Dock)
        Return v.Controls(0).Text
    End Function

    <Fact>
    Public Sub HakCiptaDanDaftarLayanan()
        Jalankan(Sub()
                     Mulai("admin", "a")
                     Dialog(Of fAboutMe)(Sub(a)
                                             Assert.Equal({"Norrara Laundry", "Versi 2.1"}, {a.Label1.Text, a.Label2.Text})
                                             a.Button1.PerformClick()
                                         End Sub)
                     Forms.fUtama.HakCiptaToolStripMenuItem.PerformClick()

                     Forms.fUtama.mLapLayanan.PerformClick()
                     Dim f As fRptDaftarLayanan = Forms.fRptDaftarLayanan
                     Assert.Equal({"Cuci", "Setrika"}, Daftar(f))
                     Assert.Equal({"Setrika"}, Cari(f, 1, "trik"))
                     ' The name search becomes a like filter with * wildcards around the keyword.
                     Assert.Equal("CetakDaftarLayanan" & vbCrLf & "{qDaftarLayanan.nm_layanan} like '*trik*'", Cetak(f))
                     Assert.Equal({"Cuci", "Setrika"}, Cari(f, 0))
                     ' Choice 0 lists everything and prints with nothing after the CrLf.
                     Assert.Equal("CetakDaftarLayanan" & vbCrLf, Cetak(f))
                 End Sub)
    End Sub

    <Fact>
    Public Sub DaftarPelangganCariDanCetak()
        Jalankan(Sub()
                     Mulai("admin", "a")
                     Forms.fUtama.mLapPelanggan.PerformClick()
                     Dim f As fRptDaftarPelanggan = Forms.fRptDaftarPelanggan
                     Assert.Equal({"Ani", "Budi"}, Daftar(f))
                     Assert.Equal({"Budi"}, Cari(f, 2, "lati"))
                     Assert.Equal("CetakDaftarPelanggan" & vbCrLf & "{customer.alamat} like '*lati*'", Cetak(f))
                     f.ComboBox1.SelectedIndex = 1
                     f.TextBox1.Text = "an"
                     ' Enter in the keyword box runs the search without pressing Cari.
                     Enter(f.TextBox1)
                     Assert.Equal({"Ani"}, Daftar(f))
                     Assert.Equal("CetakDaftarPelanggan" & vbCrLf & "{customer.nm_customer} like '*an*'", Cetak(f))
                     Assert.Equal({"Ani", "Budi"}, Cari(f, 0))
                     Assert.Equal("CetakDaftarPelanggan" & vbCrLf, Cetak(f))
                 End Sub)
    End Sub

    <Fact>
    Public Sub DaftarOrderCariDanCetak()
        Jalankan(Sub()
                     Mulai("admin", "a")
                     Forms.fUtama.mLapOrder.PerformClick()
                     Dim f As fRptDaftarOrder = Forms.fRptDaftarOrder
                     Assert.Equal({"ORD-1", "ORD-2", "ORD-3"}, Daftar(f))
                     ' Column 8 is paid minus total: 10,000 - 31,000 = -21,000.
                     Assert.Equal({"14/12/2026", "Budi", "Jl. Melati", "admin", "31,000", "10,000", "-21,000", "Belum"}, {1, 3, 4, 5, 6, 7, 8, 9}.Select(Function(i) f.ListView1.Items(0).SubItems(i).Text))

                     Assert.Equal({"ORD-2"}, Cari(f, 1, "an"))
                     Assert.Equal("CetakDaftarOrder" & vbCrLf & "{qOrder.nm_customer} like '*an*'", Cetak(f))
                     ' The address search lists ORD-1 and ORD-3, but Cetak refuses it with
                     ' TakMuat, the first entry of Pesan.
                     Assert.Equal({"ORD-1", "ORD-3"}, Cari(f, 2, "lati"))
                     Jawab(DialogResult.OK)
                     Assert.Null(Cetak(f))

                     ' The 14th to the 16th keeps ORD-1 and ORD-2 and leaves out ORD-3 from the
                     ' 10th; the filter ends at 23:59:59, so the whole last day counts.
                     Assert.Equal({"ORD-1", "ORD-2"}, Periode(f, #12/14/2026#, #12/16/2026#))
                     Assert.Equal("CetakDaftarOrder" & vbCrLf & "{qOrder.tgl_order} >= #2026/12/14 00:00:00# and {qOrder.tgl_order} <= #2026/12/16 23:59:59#", Cetak(f))
                     ' Under en-US the same rows come back and the filter is still written
                     ' year/month/day, so the dates do not follow the thread culture.
                     Assert.Equal({"ORD-1", "ORD-2"}, BulanDulu(Function() Periode(f, #12/13/2026#, #12/14/2026#)))
                     Assert.Equal("CetakDaftarOrder" & vbCrLf & "{qOrder.tgl_order} >= #2026/12/13 00:00:00# and {qOrder.tgl_order} <= #2026/12/14 23:59:59#", BulanDulu(Function() Cetak(f)))
                     Jawab(DialogResult.OK)
                     ' A start after the end gives Terbalik and keeps the previous list; Cetak
                     ' then gives Terbalik again and opens no viewer, hence the two Terbalik
                     ' entries in Pesan.
                     Assert.Equal({"ORD-1", "ORD-2"}, Periode(f, #12/17/2026#, #12/16/2026#))
                     Jawab(DialogResult.OK)
                     Assert.Null(Cetak(f))
                     ' No order was made on the 15th or 16th.
                     Assert.Empty(Periode(f, #12/15/2026#, #12/16/2026#))

                     ' Choice 4 filters by the collection status in ComboBox2: 1 is Sudah Ambil, 2
                     ' is Belum, and 0 is all with no filter.
                     f.ComboBox1.SelectedIndex = 4
                     For Each Status In {Tuple.Create(1, {"ORD-2", "ORD-3"}, "{qOrder.status_ambil} = 'Sudah Ambil'"),
                                         Tuple.Create(2, {"ORD-1"}, "{qOrder.status_ambil} = 'Belum'"),
                                         Tuple.Create(0, {"ORD-1", "ORD-2", "ORD-3"}, "")}
                         f.ComboBox2.SelectedIndex = Status.Item1
                         f.Button1.PerformClick()
                         Assert.Equal(Status.Item2, Daftar(f))
                         Assert.Equal("CetakDaftarOrder" & vbCrLf & Status.Item3, Cetak(f))
                     Next
                     Assert.Equal({"ORD-1", "ORD-2", "ORD-3"}, Cari(f, 0))
                 End Sub)
        Assert.Equal({TakMuat, Terbalik, Terbalik}, Pesan)
    End Sub

    <Fact>
    Public Sub DaftarPengambilanCariDanCetak()
        Jalankan(Sub()
                     Mulai("admin", "a")
                     Forms.fUtama.mLapAmbil.PerformClick()
                     Dim f As fRptDaftarAmbil = Forms.fRptDaftarAmbil
                     Assert.Equal({"ORD-2", "ORD-3"}, Daftar(f))
                     ' Column 5 is the wait from order to collection; for ORD-3, the 10th at 20:50
                     ' to the 12th at 08:30 is 1 day, 11 hours and 40 minutes.
                     Assert.Equal({"1 hari, 1 jam, 40 menit.", "1 hari, 11 jam, 40 menit."}, Daftar(f, 5))

                     Assert.Equal({"ORD-2"}, Cari(f, 1, "an"))
                     Assert.Equal("CetakDaftarAmbil" & vbCrLf & "{qAmbil1.nm_customer} like '*an*'", Cetak(f))
                     ' ORD-1 shares the address but has no collection row, so only ORD-3 remains.
                     Assert.Equal({"ORD-3"}, Cari(f, 2, "lati"))
                     Jawab(DialogResult.OK)
                     Assert.Null(Cetak(f))

                     ' Here the period applies to the collection date, and only ORD-2 was
                     ' collected on the 15th.
                     Assert.Equal({"ORD-2"}, Periode(f, #12/15/2026#, #12/15/2026#))
                     Assert.Equal("CetakDaftarAmbil" & vbCrLf & "{qAmbil1.tgl_ambil} >= #2026/12/15 00:00:00# and {qAmbil1.tgl_ambil} <= #2026/12/15 23:59:59#", Cetak(f))
                     ' Starting from the 13th still leaves out ORD-3, which was collected on the
                     ' 12th.
                     Assert.Equal({"ORD-2"}, BulanDulu(Function() Periode(f, #12/13/2026#, #12/15/2026#)))
                     Assert.Equal({"1 hari, 1 jam, 40 menit."}, Daftar(f, 5))
                     Assert.Equal("CetakDaftarAmbil" & vbCrLf & "{qAmbil1.tgl_ambil} >= #2026/12/13 00:00:00# and {qAmbil1.tgl_ambil} <= #2026/12/15 23:59:59#", BulanDulu(Function() Cetak(f)))
                     Jawab(DialogResult.OK)
                     ' The reversed range keeps the previous ORD-2 list and gives Terbalik, as in
                     ' the order report.
                     Assert.Equal({"ORD-2"}, Periode(f, #12/16/2026#, #12/15/2026#))
                     Jawab(DialogResult.OK)
                     Assert.Null(Cetak(f))

                     Assert.Equal({"ORD-2", "ORD-3"}, Cari(f, 0))
                     Assert.Equal("CetakDaftarAmbil" & vbCrLf, Cetak(f))
                 End Sub)
        Assert.Equal({TakMuat, Terbalik, Terbalik}, Pesan)
    End Sub
End Class
