''' <summary>A new order, its customer picked in fDaftarPelanggan, saved and printed.</summary>
Public Class UjiOrder
    Inherits Uji

    ''' <summary>
    ''' The sample data seeds at least the customers and services that the assertions below use.
    ''' </summary>
    Public Sub New()
        DataContoh()
    End Sub

    <Fact>
    Public Sub OrderDenganDuaLayananDisimpanDicetakDanTampilDiLaporan()
        Pengguna("kasir", "a", "Data Order", "Report Daftar Order")
        Dim NoOrder As String = ""
        Jalankan(Sub()
                     Mulai("kasir", "a")
                     Forms.fUtama.mOrder.PerformClick()
                     Dim f As fOrder = Forms.fOrder
                     Jawab(DialogResult.OK)
                     ' Saving before any customer is picked gives the first message.
                     f.Button7.PerformClick()

                     Dialog(Of fDaftarPelanggan)(Sub(d)
                                                     Assert.Equal(2, d.ListView1.Items.Count)
                                                     ' The filter keeps only names containing "ud", so of
                                                     ' the two customers only Budi remains after Enter.
                                                     d.TextBox1.Text = "ud"
                                                     Enter(d.TextBox1)
                                                     Assert.Equal({"Budi"}, d.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                                                     PilihBaris(d.ListView1, "Budi", "OnDoubleClick")
                                                 End Sub)
                     ' Button8 opens fDaftarPelanggan, whose handler picks Budi by double-click.
                     f.Button8.PerformClick()
                     Assert.Equal("Budi", f.TextBox9.Text)
                     Jawab(DialogResult.OK)
                     ' Saving with a customer but no service lines gives the second message.
                     f.Button7.PerformClick()

                     f.ComboBox1.SelectedItem = "Cuci" : f.TextBox7.Text = "3" : f.Button1.PerformClick()
                     f.ComboBox1.SelectedItem = "Setrika" : f.TextBox7.Text = "2" : f.Button1.PerformClick()
                     f.ComboBox1.SelectedItem = "Cuci" : f.TextBox7.Text = "1" : f.Button1.PerformClick()
                     ' Removing the third line, Cuci × 1, leaves 3 × 7,000 + 2 × 5,000 = 31,000,
                     ' which is the total checked next.
                     f.ListView1.Items(2).Selected = True
                     f.Button2.PerformClick()
                     Assert.Equal("Rp. 31,000,-", f.Label11.Text)
                     f.TextBox4.Text = "10000"
                     Enter(f.TextBox4)
                     ' The remainder is the total minus the payment: 31,000 − 10,000 = 21,000.
                     Assert.Equal("21,000", f.TextBox5.Text)
                     ' The order number is kept before saving, because a successful save clears
                     ' the form and issues a new number.
                     NoOrder = f.TextBox1.Text
                     f.Button7.PerformClick()
                     Assert.Equal({"Pelanggan belum dipilih! Klik dahulu tombol PELANGGAN", "Data Detail Layanan masih kosong, tidak ada data yang akan disimpan!"}, Pesan)
                     Assert.Equal("", f.TextBox9.Text)
                     Assert.NotEqual(NoOrder, f.TextBox1.Text)

                     Forms.fUtama.mLapOrder.PerformClick()
                     Dim Baris As ListViewItem = Forms.fRptDaftarOrder.ListView1.Items(0)
                     ' The report shows the balance as payment minus total, 10,000 − 31,000 =
                     ' −21,000, and the status is still Belum.
                     Assert.Equal({NoOrder, "Budi", "31,000", "10,000", "-21,000", "Belum"}, {0, 3, 6, 7, 8, 9}.Select(Function(i) Baris.SubItems(i).Text))
                 End Sub)
        ' The printout is split on both line endings, so each line can be matched whole, padding
        ' included.
        Dim Nota As String() = Cetakan.ToString().Split({vbLf, vbCrLf}, StringSplitOptions.None)
        For Each Baris As String In {"Laundry Bersih", "          Nota Order          ", "No. Order : " & NoOrder, "Pelanggan : Budi", "Kasir     : kasir",
                                     "Cuci", "         3 kg x 7,000 = 21,000", "Setrika", "        2 pcs x 5,000 = 10,000",
                                     "Total Tagihan :      Rp.31,000", "Sudah Bayar   :      Rp.10,000", "Kurang Bayar  :      Rp.21,000", "Kembali       :           Rp.0"}
            Assert.Contains(Baris, Nota)
        Next
        Assert.Equal({NoOrder & "|1|2|1|31000|10000|Belum"}, Baris("select no_order, id_order, id_customer, id_user, total_harga, total_bayar, status_ambil from tOrder"))
        ' Each detail row keeps the unit price used on the order, and the removed third line was
        ' never saved.
        Assert.Equal({"1|1|3|7000", "1|2|2|5000"}, Baris("select id_order, id_layanan, qty, harga_satuan from detail_order"))
    End Sub
End Class
