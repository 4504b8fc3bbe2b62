Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility

Public Class fOrder
    ''' <summary>
    ''' These are Public so other forms can fill them. An idCustomer of zero means no customer is
    ''' chosen, which Button7 refuses. The service fields describe the ComboBox1 choice until
    ''' BersihkanLayanan zeroes them.
    ''' </summary>
    Public idCustomer As Integer, idLayanan As Integer, idKategori As Integer, idSatuan As Integer, nmKategori As String, nmSatuan As String
    ''' <summary>
    ''' Header lines for the receipt, emptied by BersihkanForm and filled by AmbilDataPerusahaan
    ''' just before printing.
    ''' </summary>
    Private nmPerusahaan As String, alamatPerusahaan As String, teleponPerusahaan As String
    ''' <summary>
    ''' Running sum of the line amounts; HitungTotal changes it and BersihkanForm sets it to 0.
    ''' </summary>
    Public total As Double
    ' The ids behind the items of ComboBox1, in the same order.
    Private ReadOnly idLayananPilihan As New List(Of Integer)

    Private Sub fOrder_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' FormAktif holds "Order" only while this form is the active one; Deactivate clears it.
        FormAktif = "Order"
    End Sub

    Private Sub fOrder_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        FormAktif = ""
    End Sub

    Private Sub fOrder_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F7 saves and prints, and F8 closes; the form sees these keys first because Load sets
        ' KeyPreview.
        Select Case e.KeyCode
            Case Keys.F7
                Button7.PerformClick()
            Case Keys.F8
                Button5.PerformClick()
        End Select
    End Sub

    Private Sub fOrder_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        KolomLv()
        ' BersihkanForm also loads the next order number and the service list, so the form is
        ' ready for a new order.
        BersihkanForm()
        Me.WindowState = FormWindowState.Maximized
        Me.KeyPreview = True
    End Sub

    ''' <summary>The same columns as fAmbil's, which cetak reads by position.</summary>
    Private Sub KolomLv()
        With ListView1.Columns
            .Clear()
            .Add("Nama Layanan", 200)
            .Add("Kategori", 150)
            .Add("Quantity", 100)
            .Add("Satuan", 100)
            .Add("Harga Satuan", 100, HorizontalAlignment.Right)
            .Add("Jumlah Harga", 100, HorizontalAlignment.Right)
            .Add("Id Layanan", 0)
        End With
    End Sub

    Private Sub BersihkanForm()
        idCustomer = 0
        BersihkanLayanan()
        DateTimePicker1.Value = Now
        TextBox2.Text = Format(Now, "HH:mm:ss")
        TextBox3.Text = "0"
        TextBox4.Text = "0"
        TextBox5.Text = "0"
        TextBox9.Text = ""
        TextBox10.Text = "0"
        total = 0
        Label11.Text = "Rp. 0,-"
        ListView1.Items.Clear()
        nmPerusahaan = ""
        alamatPerusahaan = ""
        teleponPerusahaan = ""

        ' The next order number holds the next id, so it is not used by any order yet.
        Call Koneksi()
        rs = New ADODB.Recordset
        rs.Open("Select max(id_order) From tOrder", cn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        ' With a highest id of 41, the number is "ORD", then today's yyMMdd, then "-0042". An
        ' empty table gives DBNull, which is read as 0, so the first order ends in "-0001".
        TextBox1.Text = "ORD" & Format(Now, "yyMMdd") & "-" & Format(If(IsDBNull(rs(0).Value), 0, rs(0).Value) + 1, "0000")
        ' Ids and names are added in the same pass, so a ComboBox1 index selects the matching
        ' idLayananPilihan entry.
        idLayananPilihan.Clear()
        ComboBox1.Items.Clear()
        rs = New ADODB.Recordset
        rs.Open("Select id_layanan, nm_layanan From layanan Order By nm_layanan asc", cn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        Do While Not rs.EOF
            idLayananPilihan.Add(rs(0).Value)
            ComboBox1.Items.Add(rs(1).Value)
            rs.MoveNext()
        Loop
        Call PutusKoneksi()
    End Sub

    Private Sub BersihkanLayanan()
        idLayanan = 0
        idKategori = 0
        idSatuan = 0
        nmKategori = ""
        nmSatuan = ""
        ' Setting -1 raises SelectedIndexChanged, which returns at once for -1 instead of
        ' querying.
        ComboBox1.SelectedIndex = -1
        TextBox6.Text = "0"
        TextBox7.Text = ""
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Me.Close()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        TextBox2.Text = Format(Now, "HH:mm:ss")
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' fDaftarPelanggan fills idCustomer and TextBox9 when a customer is picked.
        fDaftarPelanggan.ShowDialog()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        If ComboBox1.SelectedIndex = -1 Then Exit Sub
        Call Koneksi()
        rs = New ADODB.Recordset
        ' Reads the kategori, satuan and price of the chosen service, using its id from the
        ' parallel list.
        rs.Open(Perintah("Select l.id_layanan, l.id_kategori, k.nm_kategori, l.id_satuan, s.nm_satuan, l.harga_jual From layanan l, kategori k, satuan s Where l.id_kategori=k.id_kategori and l.id_satuan=s.id_satuan and l.id_layanan=?", idLayananPilihan(ComboBox1.SelectedIndex)), , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        idLayanan = rs(0).Value
        idKategori = rs(1).Value
        nmKategori = rs(2).Value
        idSatuan = rs(3).Value
        nmSatuan = rs(4).Value
        ' The price is kept grouped, e.g. "5,000"; Button1 converts it back with CDbl.
        TextBox6.Text = Format(rs(5).Value, "###,###,##0")
        Call PutusKoneksi()
        ' Focus moves to the quantity box so that Enter can add the line.
        TextBox7.Focus()
    End Sub

    Private Sub TextBox7_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox7.KeyPress
        ' Enter adds the line first; the filter below then swallows the Enter as well as any
        ' non-digit.
        If Asc(e.KeyChar) = Keys.Enter Then Button1.PerformClick()
        If Not (e.KeyChar >= "0"c AndAlso e.KeyChar <= "9"c) AndAlso e.KeyChar <> ChrW(Keys.Back) Then e.Handled = True
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If idLayanan = 0 Then MsgBox("Layanan belum dipilih!", MsgBoxStyle.Exclamation, "Perhatian!") : ComboBox1.Focus() : Exit Sub
        If Val(TextBox7.Text) = 0 Then MsgBox("Quantity belum diisi!", MsgBoxStyle.Exclamation, "Perhatian!") : TextBox7.Focus() : Exit Sub
        ' Example: quantity 3 and price "5,000" give 3 × 5000 = 15000, shown as "15,000".
        Dim Jumlah As Double = Val(TextBox7.Text) * CDbl(TextBox6.Text)
        With ListView1.Items
            ' Column order is fixed: name, kategori, quantity, satuan, price text, amount, id.
            ' Button2, Button7 and cetak read these by position.
            .Add(ComboBox1.Text, 0)
            .Item(ListView1.Items.Count - 1).SubItems.Add(nmKategori)
            .Item(ListView1.Items.Count - 1).SubItems.Add(Val(TextBox7.Text))
            .Item(ListView1.Items.Count - 1).SubItems.Add(nmSatuan)
            .Item(ListView1.Items.Count - 1).SubItems.Add(TextBox6.Text)
            .Item(ListView1.Items.Count - 1).SubItems.Add(Format(Jumlah, "###,###,##0"))
            .Item(ListView1.Items.Count - 1).SubItems.Add(idLayanan)
        End With
        Call HitungTotal(Jumlah)
        BersihkanLayanan()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If ListView1.SelectedItems.Count = 0 Then MsgBox("Pilih dulu layanan yang akan dihapus pada daftar!", MsgBoxStyle.Information, "Informasi") : Exit Sub
        ' The line's grouped amount is converted and subtracted, e.g. a total of 20000 less a
        ' "15,000" line leaves 5000.
        Call HitungTotal(-CDbl(ListView1.SelectedItems(0).SubItems(5).Text))
        ListView1.SelectedItems(0).Remove()
    End Sub

    ''' <summary>The total is shown as fAmbil shows it; TextBox3 holds it as a plain number.</summary>
    Private Sub HitungTotal(ByVal Tambah As Double)
        total += Tambah
        Label11.Text = "Rp. " & Format(total, "###,###,##0") & ",-"
        ' TextBox3 gets the unformatted total, such as 20000, because Hitung compares it with Int.
        TextBox3.Text = total
        Call Hitung()
    End Sub

    Private Sub TextBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.Click
        ' Selecting all lets the first keystroke replace the "0" placeholder.
        TextBox4.SelectAll()
    End Sub

    Private Sub TextBox4_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox4.KeyPress
        ' Enter recalculates; the digit filter then drops it along with any non-digit key.
        If Asc(e.KeyChar) = Keys.Enter Then Call Hitung()
        If Not (e.KeyChar >= "0"c AndAlso e.KeyChar <= "9"c) AndAlso e.KeyChar <> ChrW(Keys.Back) Then e.Handled = True
    End Sub

    ''' <summary>What is still owed, or the change, as fAmbil's Hitung computes it.</summary>
    Private Sub Hitung()
        ' An empty box counts as 0 and is shown as 0.
        If TextBox4.Text = "" Then TextBox4.Text = "0"
        ' With a total of 20000, paying 15000 leaves 5,000 owed and 0 change, and paying 25000
        ' gives 0 owed and 5,000 change. Paying exactly 20000 takes this branch, so both show 0.
        If Int(TextBox4.Text) <= Int(TextBox3.Text) Then
            TextBox5.Text = Format(total - Int(TextBox4.Text), "###,###,##0")
            TextBox10.Text = "0"
        Else
            TextBox10.Text = Format(Int(TextBox4.Text) - total, "###,###,##0")
            TextBox5.Text = "0"
        End If
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        If idCustomer = 0 Then
            MsgBox("Pelanggan belum dipilih! Klik dahulu tombol PELANGGAN", MsgBoxStyle.Exclamation, "Perhatian!")
            Button8.Focus()
            Exit Sub
        ElseIf ListView1.Items.Count = 0 Then
            MsgBox("Data Detail Layanan masih kosong, tidak ada data yang akan disimpan!", MsgBoxStyle.Exclamation, "Perhatian!")
            ComboBox1.Focus()
            Exit Sub
        End If
        ' Recalculates so the paid, owed and change boxes match the final total before they are
        ' saved and printed.
        Call Hitung()

        Dim idOrder As Integer
        Call Koneksi()
        rs = New ADODB.Recordset
        rs.Open("Select * From tOrder", cn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        With rs
            .AddNew()
            .Fields(1).Value = TextBox1.Text
            ' Only the date part is stored; the time goes into field 3 as the clock text from
            ' TextBox2.
            .Fields(2).Value = DateTimePicker1.Value.Date
            .Fields(3).Value = TextBox2.Text
            .Fields(4).Value = idCustomer
            .Fields(5).Value = IdUserAktif
            .Fields(6).Value = total
            .Fields(7).Value = TextBox4.Text
            ' "Belum" is the status that fDaftarOrder lists as not yet picked up.
            .Fields(8).Value = "Belum"
            .Update()
            ' Read after Update, field 0 gives the new order's id, which every detail row below
            ' points to.
            idOrder = .Fields(0).Value
        End With

        rs = New ADODB.Recordset
        rs.Open("Select * From detail_order", cn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        For Each Item As ListViewItem In ListView1.Items
            rs.AddNew()
            rs.Fields(1).Value = idOrder
            ' Each detail row takes the service id from hidden column 6, the quantity from column
            ' 2 and the price text from column 4.
            rs.Fields(2).Value = Item.SubItems(6).Text
            rs.Fields(3).Value = Item.SubItems(2).Text
            rs.Fields(4).Value = Item.SubItems(4).Text
            rs.Update()
        Next
        Call PutusKoneksi()
        ' Printing comes before BersihkanForm because cetak reads the order number, customer,
        ' lines and totals from the still-filled form.
        Call cetak()
        Call BersihkanForm()
    End Sub

    Private Sub AmbilDataPerusahaan()
        Call Koneksi()
        rs = New ADODB.Recordset
        ' Counting first means an empty perusahaan table leaves the three header strings empty
        ' instead of reading a row that is not there.
        rs.Open("Select count(*) From perusahaan", cn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        If rs(0).Value <> 0 Then
            rs = New ADODB.Recordset
            rs.Open("Select * From perusahaan", cn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
            ' Fields 1 to 3 of the first row become the name, address and phone.
            nmPerusahaan = rs(1).Value
            alamatPerusahaan = rs(2).Value
            teleponPerusahaan = rs(3).Value
        End If
        Call PutusKoneksi()
    End Sub

    ''' <summary>The order receipt, in the layout of fAmbil's pickup receipt.</summary>
    Private Sub cetak()
        Call AmbilDataPerusahaan()

        ' The compatibility Printer prints text line by line, starting from CurrentX and CurrentY;
        ' EndDoc at the end sends the page.
        Dim P As New VB6.Printer, Gr As String, i As Integer

        ' Thirty dashes set the receipt width that the padding below aims at.
        Gr = StrDup(30, "-")
        P.CurrentX = 0
        P.CurrentY = 0
        ' A fixed-width font is needed so that counting characters lines the columns up.
        P.FontName = "Courier New"
        P.FontSize = 12
        P.FontBold = True
        P.Print(nmPerusahaan)
        P.FontSize = 10
        P.Print(alamatPerusahaan)
        P.Print(teleponPerusahaan)
        P.FontBold = False
        P.Print(Gr)
        P.Print("          Nota Order          ")
        P.Print(Gr)
        P.Print("No. Order : " & TextBox1.Text)
        P.Print("Tanggal   : " & Format(DateTimePicker1.Value, "dd/MM/yyyy"))
        P.Print("Jam Order : " & TextBox2.Text)
        P.Print("Pelanggan : " & TextBox9.Text)
        P.Print("Kasir     : " & NmUserAktifLogin)
        P.Print(Gr)
        P.Print("        Detail Order         ")
        P.Print(Gr)
        For i = 0 To ListView1.Items.Count - 1
            With ListView1.Items(i)
                P.Print(.SubItems(0).Text)
                ' Space pads each line to 30 characters: 23 minus the four texts' lengths, plus 7
                ' fixed characters. With "3", "kg", "5,000" and "15,000" (14 characters together),
                ' 9 spaces come before "3 kg x 5,000 = 15,000".
                P.Print(Space(23 - Len(.SubItems(3).Text) - Len(.SubItems(2).Text) - Len(.SubItems(4).Text) - Len(.SubItems(5).Text)) + .SubItems(2).Text + " " + .SubItems(3).Text + " x " + .SubItems(4).Text + " = " + .SubItems(5).Text)
            End With
        Next
        P.Print(Gr)
        ' The 16-character label, padding to 11 and "Rp." make 30 columns; a total of 20000
        ' formats as "20,000", so 5 spaces come before the "Rp." that precedes it.
        P.Print("Total Tagihan : " & Space(11 - Len(Format(total, "###,###,##0"))) + "Rp." & Format(total, "###,###,##0"))
        P.Print("Sudah Bayar   : " & Space(11 - Len(Format(Int(TextBox4.Text), "###,###,##0"))) + "Rp." & Format(Int(TextBox4.Text), "###,###,##0"))
        P.Print("Kurang Bayar  : " & Space(11 - Len(Format(Int(TextBox5.Text), "###,###,##0"))) + "Rp." & Format(Int(TextBox5.Text), "###,###,##0"))
        P.Print("Kembali       : " & Space(11 - Len(Format(Int(TextBox10.Text), "###,###,##0"))) + "Rp." & Format(Int(TextBox10.Text), "###,###,##0"))
        P.Print(Gr)
        P.Print("         Terima kasih         ")
        P.FontBold = True
        P.Print("      Norrara Media Online     ")
        P.FontBold = False
        P.Print("        Norrara  Laundry       ")
        P.Print("           Versi 2.1          ")
        ' Two empty lines feed paper past the last text before EndDoc.
        P.Print()
        P.Print()
        P.EndDoc()
    End Sub
End Class
