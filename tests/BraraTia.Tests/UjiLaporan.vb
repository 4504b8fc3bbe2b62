''' <summary>Hak Cipta and the reports of jobs 18 to 22: list, search, and Cetak to the viewer.</summary>
Public Class UjiLaporan
    Inherits Uji

    Public Sub New()
        DataContoh()
        DataOrder()
        SQL("insert into t_ambil (no_nota, id_order, tgl_ambil, jam_ambil, id_user) values ('ORD-2', 2, '2026-12-15 11:40:00', '1899-12-30 11:40:00', 1)")
        Pengguna("admin", "a", "Report Daftar Layanan", "Report Daftar Pelanggan", "Report Daftar Order", "Report Daftar Pengambilan")
    End Sub

    Private Shared Function Daftar(ByVal Lv As ListView, Optional ByVal Kolom As Integer = 0) As String()
        Return Lv.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(Kolom).Text).ToArray()
    End Function

    ''' <summary>The text of the newest viewer window, which shows the report and its filter.</summary>
    Private Function Viewer() As String
        Dim f As Form = Forms.fUtama.MdiChildren.Last(Function(c) c.Name.StartsWith("fCetakData"))
        Return f.Controls(0).Text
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
                     Assert.Equal({"Cuci", "Setrika"}, Daftar(f.ListView1))
                     f.ComboBox1.SelectedIndex = 1
                     f.TextBox1.Text = "trik"
                     f.Button1.PerformClick()
                     Assert.Equal({"Setrika"}, Daftar(f.ListView1))
                     f.Button3.PerformClick()
                     Assert.Equal("CetakDaftarLayanan" & vbCrLf & "{qDaftarLayanan.nm_layanan} like '*trik*'", Viewer())
                 End Sub)
    End Sub

    <Fact>
    Public Sub DaftarPelangganCariNamaDanAlamat()
        Jalankan(Sub()
                     Mulai("admin", "a")
                     Forms.fUtama.mLapPelanggan.PerformClick()
                     Dim f As fRptDaftarPelanggan = Forms.fRptDaftarPelanggan
                     Assert.Equal({"Ani", "Budi"}, Daftar(f.ListView1))
                     f.ComboBox1.SelectedIndex = 2
                     f.TextBox1.Text = "lati"
                     f.Button1.PerformClick()
                     Assert.Equal({"Budi"}, Daftar(f.ListView1))
                     f.ComboBox1.SelectedIndex = 1
                     f.TextBox1.Text = "an"
                     Enter(f.TextBox1)
                     Assert.Equal({"Ani"}, Daftar(f.ListView1))
                     f.Button3.PerformClick()
                     Assert.Equal("CetakDaftarPelanggan" & vbCrLf & "{customer.nm_customer} like '*an*'", Viewer())
                 End Sub)
    End Sub

    <Fact>
    Public Sub DaftarOrderCariPeriodeDanStatus()
        Jalankan(Sub()
                     Mulai("admin", "a")
                     Forms.fUtama.mLapOrder.PerformClick()
                     Dim f As fRptDaftarOrder = Forms.fRptDaftarOrder
                     Assert.Equal({"ORD-1", "ORD-2"}, Daftar(f.ListView1))
                     Assert.Equal({"-21,000", "0"}, Daftar(f.ListView1, 8))
                     f.ComboBox1.SelectedIndex = 3
                     f.DateTimePicker1.Value = #12/15/2026#
                     f.DateTimePicker2.Value = #12/16/2026#
                     f.Button1.PerformClick()
                     Assert.Empty(Daftar(f.ListView1))
                     f.DateTimePicker1.Value = #12/14/2026#
                     f.Button1.PerformClick()
                     Assert.Equal({"ORD-1", "ORD-2"}, Daftar(f.ListView1))
                     f.ComboBox1.SelectedIndex = 4
                     f.ComboBox2.SelectedIndex = 2
                     f.Button1.PerformClick()
                     Assert.Equal({"ORD-1"}, Daftar(f.ListView1))
                     f.Button3.PerformClick()
                     Assert.Equal("CetakDaftarOrder" & vbCrLf & "{qOrder.status_ambil} = 'Belum'", Viewer())
                 End Sub)
    End Sub

    <Fact>
    Public Sub DaftarPengambilanDenganSelisihDanPeriode()
        Jalankan(Sub()
                     Mulai("admin", "a")
                     Forms.fUtama.mLapAmbil.PerformClick()
                     Dim f As fRptDaftarAmbil = Forms.fRptDaftarAmbil
                     Assert.Equal({"ORD-2"}, Daftar(f.ListView1))
                     Assert.Equal("1 hari, 1 jam, 40 menit.", f.ListView1.Items(0).SubItems(5).Text)
                     f.ComboBox1.SelectedIndex = 3
                     f.DateTimePicker1.Value = #12/15/2026#
                     f.DateTimePicker2.Value = #12/15/2026#
                     f.Button1.PerformClick()
                     Assert.Equal({"ORD-2"}, Daftar(f.ListView1))
                     f.Button3.PerformClick()
                     Assert.Equal("CetakDaftarAmbil" & vbCrLf & "{qAmbil1.tgl_ambil} >= #2026/12/15 00:00:00# and {qAmbil1.tgl_ambil} <= #2026/12/15 23:59:59#", Viewer())
                 End Sub)
    End Sub
End Class
