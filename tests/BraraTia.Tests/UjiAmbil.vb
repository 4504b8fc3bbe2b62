''' <summary>An order picked in fDaftarOrder, paid in full, saved and its receipt printed.</summary>
Public Class UjiAmbil
    Inherits Uji

    Public Sub New()
        DataContoh()
        DataOrder()
    End Sub

    <Fact>
    Public Sub PengambilanDibayarLunasDisimpanDicetakDanTampilDiLaporan()
        Pengguna("kasir", "a", "Data Pengambilan", "Report Daftar Pengambilan")
        Jalankan(Sub()
                     Mulai("kasir", "a")
                     Forms.fUtama.tAmbil.PerformClick()
                     Dim f As fAmbil = Forms.fAmbil
                     ' Saving before any order is picked is refused with the first message,
                     ' Pesan(0), which is answered with OK.
                     Jawab(DialogResult.OK)
                     f.Button7.PerformClick()

                     Dialog(Of fDaftarOrder)(Sub(d)
                                                 ' The final table check shows ORD-2 already marked
                                                 ' Sudah Ambil, so ORD-1 is the only order offered
                                                 ' for collection.
                                                 Assert.Equal({"ORD-1"}, d.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                                                 PilihBaris(d.ListView1, "ORD-1", "OnDoubleClick")
                                             End Sub)
                     f.Button8.PerformClick()
                     ' 31000 is the order total: 3 kg x 7,000 = 21,000 plus 2 pcs x 5,000 =
                     ' 10,000, matching the receipt lines checked below.
                     Assert.Equal({"ORD-1", "Budi", "31000", "Rp. 31,000,-"}, {f.TextBox1.Text, f.TextBox9.Text, f.TextBox3.Text, f.Label11.Text})
                     Assert.Equal({"Cuci", "Setrika"}, f.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))

                     ' An empty payment and then 30000 are each refused with the same too-small
                     ' message, which gives Pesan(1) and Pesan(2).
                     f.TextBox4.Text = ""
                     Jawab(DialogResult.OK)
                     f.Button7.PerformClick()
                     f.TextBox4.Text = "30000"
                     Enter(f.TextBox4)
                     ' Enter in the payment box fills in the shortfall: 31,000 - 30,000 = 1,000.
                     Assert.Equal("1,000", f.TextBox5.Text)
                     Jawab(DialogResult.OK)
                     f.Button7.PerformClick()
                     f.TextBox4.Text = "35000"
                     ' 35000 passes the amount check, so the only prompt left is the paid-in-full
                     ' question, answered Yes; the change is 35,000 - 31,000 = 4,000.
                     Jawab(DialogResult.Yes)
                     f.Button7.PerformClick()
                     Assert.Equal("Nomer Nota Order tidak boleh kosong! Klik dahulu pada DAFTAR ORDER", Pesan(0))
                     Assert.StartsWith("TOTAL BAYAR tidak boleh lebih kecil dari TOTAL TAGIHAN", Pesan(1))
                     Assert.Equal(Pesan(1), Pesan(2))
                     Assert.StartsWith("Nomer Order ORD-1 apakah SUDAH LUNAS", Pesan(3))
                     ' A cleared order number shows that the form resets after a successful save.
                     Assert.Equal("", f.TextBox1.Text)

                     Forms.fUtama.mLapAmbil.PerformClick()
                     ' The report's first row is the new collection; columns 0, 1, 2, 6, 8 and 9
                     ' hold the order number, date, time, customer, cashier and amount.
                     Dim Baris As ListViewItem = Forms.fRptDaftarAmbil.ListView1.Items(0)
                     Assert.Equal({"ORD-1", "14/12/2026", "09:15:00", "Budi", "kasir", "31,000"}, {0, 1, 2, 6, 8, 9}.Select(Function(i) Baris.SubItems(i).Text))
                 End Sub)
        ' The printout is split on both line endings, so the expected lines match whichever ending
        ' the receipt uses.
        Dim Nota As String() = Cetakan.ToString().Split({vbLf, vbCrLf}, StringSplitOptions.None)
        For Each Baris As String In {"Laundry Bersih", "       Nota Pengambilan       ", "No. Order : ORD-1", "Pelanggan : Budi", "Kasir     : kasir",
                                     "         3 kg x 7,000 = 21,000", "        2 pcs x 5,000 = 10,000",
                                     "Total Tagihan :      Rp.31,000", "Sudah Bayar   :      Rp.35,000", "Kurang Bayar  :           Rp.0", "Kembali       :       Rp.4,000"}
            Assert.Contains(Baris, Nota)
        Next
        ' Rows come back joined with '|'; ORD-1 now holds the full 35000 payment in place of its
        ' earlier part payment.
        Assert.Equal({"35000|Sudah Ambil", "7000|Sudah Ambil"}, Baris("select total_bayar, status_ambil from tOrder"))
        Assert.Equal({"ORD-1|1|1"}, Baris("select no_nota, id_order, id_user from t_ambil"))
    End Sub

    <Fact>
    Public Sub PengambilanYangOrdernyaDitolakTidakDisimpanDanTidakDicetak()
        Pengguna("kasir", "a", "Data Pengambilan")
        ' A zero total_harga makes the save stop with the programmer message instead of storing
        ' anything.
        SQL("update tOrder set total_harga=0 where no_order='ORD-1'")
        Jalankan(Sub()
                     Mulai("kasir", "a")
                     Forms.fUtama.tAmbil.PerformClick()
                     Dialog(Of fDaftarOrder)(Sub(d) PilihBaris(d.ListView1, "ORD-1", "OnDoubleClick"))
                     Forms.fAmbil.Button8.PerformClick()
                     ' Yes answers the paid-in-full question, which is Pesan(0), and OK answers
                     ' the missing-total message that follows it.
                     Jawab(DialogResult.Yes)
                     Jawab(DialogResult.OK)
                     Forms.fAmbil.Button7.PerformClick()
                 End Sub)
        ' Pesan(1) is checked because the confirmation question comes before this message.
        Assert.Equal("Total Harga belum terisi. Hubungi Programer!", Pesan(1))
        Assert.DoesNotContain("Nota Pengambilan", Cetakan.ToString())
        ' The order stays Belum and no collection row is written.
        Assert.Equal({"Belum"}, Baris("select status_ambil from tOrder where no_order='ORD-1'"))
        Assert.Empty(Baris("select * from t_ambil"))
    End Sub
End Class
