' Records that a customer has collected a finished laundry order, then prints a pickup receipt.
' Button8 clears the form and opens fDaftarOrder modally. Afterwards it resolves the customer id
' from the name in TextBox9 and loads the order's service lines into ListView1. The payment typed
' in TextBox4 is worked through Hitung. Button7 checks the input and confirms the order number
' exists. It then updates tOrder, adds a t_ambil row and prints through cetak. Each database step
' opens and closes the shared connection cn through Koneksi and PutusKoneksi and reuses the shared
' recordset rs.
Imports ADODB
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility

Public Class fAmbil
    ''' <summary>
    ''' These fields are public, so another form can set them. Button8 tests idOrder after
    ''' fDaftarOrder closes, and BersihkanForm had just zeroed it, so a nonzero value can only come
    ''' from the dialog.
    ''' </summary>
    Public idCustomer As Integer, idLayanan As Integer, idKategori As Integer, idSatuan As Integer, nmKategori As String, nmSatuan As String, idOrder As Integer
    Private idPerusahaan As Integer, nmPerusahaan As String, alamatPerusahaan As String, teleponPerusahaan As String
    Private No_Order As String
    Public total As Double

    Private Sub fAmbil_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' FormAktif is a shared value that other code can use to tell which form is in front.
        ' Deactivate clears it again.
        FormAktif = "Ambil"
    End Sub

    Private Sub fAmbil_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        FormAktif = ""
    End Sub

    Private Sub fAmbil_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' These shortcuts reach the form because Load sets KeyPreview to True. F7 saves the pickup
        ' and F8 closes the form.
        Select Case e.KeyCode
            Case Keys.F7
                Button7.PerformClick()
            Case Keys.F8
                Button5.PerformClick()
        End Select
    End Sub

    Private Sub fAmbil_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        KolomLv()
        BersihkanForm()
        Me.WindowState = FormWindowState.Maximized
        Me.KeyPreview = True
    End Sub

    Private Sub KolomLv()
        With ListView1.Columns
            .Clear()
            .Add("Nama Layanan", 200)
            .Add("Kategori", 150)
            .Add("Quantity", 100)
            .Add("Satuan", 100)
            .Add("Harga Satuan", 100, HorizontalAlignment.Right)
            .Add("Jumlah Harga", 100, HorizontalAlignment.Right)
            ' This zero-width column holds the service id out of sight. As a ListView subitem it
            ' is index 6, after the name at 0 and the five visible columns at 1 to 5.
            .Add("Id Layanan", 0)
        End With
    End Sub

    ''' <summary>
    ''' Resets every per-order value, including the company fields that cetak fills. Nothing from
    ''' the previous order can then leak into the next save or receipt.
    ''' </summary>
    Private Sub BersihkanForm()
        idCustomer = 0
        idLayanan = 0
        idKategori = 0
        idSatuan = 0
        nmKategori = ""
        nmSatuan = ""
        idOrder = 0
        TextBox1.Text = ""
        DateTimePicker1.Value = Now
        TextBox2.Text = ""
        TextBox3.Text = "0"
        TextBox4.Text = "0"
        TextBox5.Text = "0"
        TextBox9.Text = ""
        TextBox10.Text = "0"
        total = 0
        Label11.Text = "Rp. 0,-"
        ListView1.Items.Clear()
        No_Order = ""
        idPerusahaan = 0
        nmPerusahaan = ""
        alamatPerusahaan = ""
        teleponPerusahaan = ""
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Me.Close()
    End Sub

    Private Sub fAmbil_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Sizes follow the window with fixed margins. For a width of 1000, GroupBox2 becomes 970
        ' wide and ListView1 becomes 949.
        GroupBox3.Width = Me.Width - 462
        GroupBox2.Width = Me.Width - 30
        ListView1.Width = Me.Width - 51
        GroupBox2.Height = Me.Height - 212
        ListView1.Height = Me.Height - 353

        Button5.Left = GroupBox2.Location.X + GroupBox2.Width - Button5.Width
        ' Button5 sits flush with the right edge of GroupBox2. Button7 sits to its left with a
        ' 6-pixel gap.
        Button7.Left = GroupBox2.Location.X + GroupBox2.Width - Button7.Width - Button5.Width - 6

        Button5.Top = GroupBox2.Location.Y + GroupBox2.Height + 6
        Button7.Top = GroupBox2.Location.Y + GroupBox2.Height + 6

        Label14.Top = Me.Height - 65
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Call BersihkanForm()
        fDaftarOrder.ShowDialog()
        ' An empty TextBox9 means the dialog chose no order. In that case the customer lookup is
        ' skipped.
        If TextBox9.Text <> "" Then
            Call Koneksi()
            rs = New ADODB.Recordset
            Dim cmdCustomer As New ADODB.Command
            cmdCustomer.ActiveConnection = cn
            cmdCustomer.CommandText = "Select id_customer from customer where nm_customer=?"
            ' ADO needs a parameter size of at least 1, so an empty name is still given a size of
            ' 1.
            cmdCustomer.Parameters.Append(cmdCustomer.CreateParameter("nm_customer", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, Math.Max(Len(TextBox9.Text), 1), TextBox9.Text))
            rs.Open(cmdCustomer, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockBatchOptimistic)
            ' Only the first matching customer id is taken.
            idCustomer = rs(0).Value
            Call PutusKoneksi()
        End If

        If idOrder <> 0 Then
            Call Koneksi()

            rs = New Recordset
            ' The join gives, for each detail row of the order, its service name, category, unit,
            ' quantity and unit price, sorted by service id. The rows then fill the list in that
            ' order.
            rs.Open("Select d.id_layanan, l.nm_layanan, k.nm_kategori, d.qty, s.nm_satuan, d.harga_satuan from layanan l, kategori k, satuan s, detail_order d where d.id_layanan = l.id_layanan and l.id_kategori = k.id_kategori and l.id_satuan = s.id_satuan and d.id_order=" & idOrder & " order by d.id_layanan asc", cn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockBatchOptimistic)
            rs.MoveFirst()
            While Not rs.EOF
                With ListView1.Items
                    .Add(rs(1).Value, 0)
                    .Item(ListView1.Items.Count - 1).SubItems.Add(rs(2).Value)
                    .Item(ListView1.Items.Count - 1).SubItems.Add(rs(3).Value)
                    .Item(ListView1.Items.Count - 1).SubItems.Add(rs(4).Value)
                    .Item(ListView1.Items.Count - 1).SubItems.Add(Format(rs(5).Value, "###,###,##0"))
                    ' The line amount is computed here from quantity times unit price rather than
                    ' read from the table. For example, 3 at 7000 shows as 21,000 with comma
                    ' grouping.
                    .Item(ListView1.Items.Count - 1).SubItems.Add(Format(rs(3).Value * rs(5).Value, "###,###,##0"))
                    .Item(ListView1.Items.Count - 1).SubItems.Add(rs(0).Value)
                End With
                rs.MoveNext()
            End While
            Call PutusKoneksi()
        End If
        TextBox4.Focus()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' This time is what gets saved as the pickup time and printed on the receipt.
        TextBox2.Text = Format(Now, "HH:mm:ss")
    End Sub

    Private Sub TextBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.Click
        TextBox4.SelectAll()
    End Sub

    Private Sub TextBox4_CursorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox4.CursorChanged

    End Sub

    Private Sub TextBox4_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox4.KeyPress
        ' Enter recalculates change or shortfall at once. Because carriage return is not a digit,
        ' the key is also swallowed by the filter below.
        If Asc(e.KeyChar) = Keys.Enter Then
            Call Hitung()
        End If

        ' Only digits and Backspace reach the box, so Int in Hitung sees a plain whole number
        ' unless text is pasted in.
        If Not (e.KeyChar >= "0"c AndAlso e.KeyChar <= "9"c) Then
            If e.KeyChar <> ChrW(Keys.Back) Then
                e.Handled = True
            End If
        Else
            e.Handled = False
        End If
    End Sub

    ''' <summary>
    ''' Compares the payment in TextBox4 with the bill in TextBox3, but measures the difference
    ''' against the total field. Example: with TextBox3 "50000", total 50000 and payment 60000,
    ''' TextBox10 shows 10,000 and TextBox5 shows 0. A payment of 40000 would give TextBox5 10,000.
    ''' </summary>
    Private Sub Hitung()
        If TextBox4.Text = "" Then TextBox4.Text = "0"
        If Int(TextBox4.Text) <= Int(TextBox3.Text) Then
            TextBox5.Text = Format(total - Int(TextBox4.Text), "###,###,##0")
            TextBox10.Text = "0"
        Else
            TextBox10.Text = Format(Int(TextBox4.Text) - total, "###,###,##0")
            TextBox5.Text = "0"
        End If
    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged

    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' The payment is counted again, so a payment typed without Enter or left empty is checked
        ' and printed as it stands.
        Call Hitung()
        If TextBox1.Text = "" Then
            MsgBox("Nomer Nota Order tidak boleh kosong! Klik dahulu pada DAFTAR ORDER", MsgBoxStyle.Exclamation, "Perhatian!")
            Button8.Focus()
        ElseIf Int(TextBox4.Text) < Int(TextBox3.Text) Then
            MsgBox("TOTAL BAYAR tidak boleh lebih kecil dari TOTAL TAGIHAN. TAGIHAN BELUM LUNAS!.", MsgBoxStyle.Exclamation, "Perhatian!")
            TextBox4.Focus()
        ElseIf ListView1.Items.Count = 0 Then
            MsgBox("Data Detail Layanan masih kosong, tidak ada data yang akan disimpan!", MsgBoxStyle.Exclamation, "Perhatian!")
        Else
            Call Koneksi()
            rs = New ADODB.Recordset
            Dim cmdOrder As New ADODB.Command
            cmdOrder.ActiveConnection = cn
            cmdOrder.CommandText = "Select count(no_order) from tOrder where no_order=?"
            cmdOrder.Parameters.Append(cmdOrder.CreateParameter("no_order", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, Math.Max(Len(TextBox1.Text), 1), TextBox1.Text))
            rs.Open(cmdOrder, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
            ' A count of zero means the order number is not in tOrder, so nothing is saved and the
            ' form is cleared.
            If rs(0).Value <> 0 Then
                Call PutusKoneksi()
                If MsgBox("Nomer Order " & TextBox1.Text & " apakah SUDAH LUNAS dan SELESAI untuk diambil? Jika SUDAH silahkah klik YES, jika BELUM klik NO.", MsgBoxStyle.YesNo, "Konfirmasi") = MsgBoxResult.Yes Then
                    ' The order is updated before the pickup row is saved, and the pickup is saved
                    ' only when the order was. The receipt printed at the end of SimpanDataAmbil
                    ' reads the text boxes and the list, so BersihkanForm has to run after both.
                    If EditDataOrder() Then Call SimpanDataAmbil()
                    Call BersihkanForm()
                Else
                    ' Answering No leaves the form filled, so the user can check the payment and
                    ' press F7 again.
                    Exit Sub
                End If
            Else
                Call PutusKoneksi()
                MsgBox("Data tidak ditemukan. Penyimpanan gagal. Hubungi programmer!")
                Call BersihkanForm()
            End If
        End If
    End Sub

    Private Sub SimpanDataAmbil()
        Call Koneksi()

        rs = New Recordset
        ' The whole table is opened only to append one row. Columns are written by position, so
        ' their order in t_ambil must match: number, order id, date, time, user. Field 0 is left
        ' unset.
        rs.Open("Select * From t_ambil", cn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        With rs
            .AddNew()
            .Fields(1).Value = TextBox1.Text
            .Fields(2).Value = idOrder
            .Fields(3).Value = DateTimePicker1.Value
            .Fields(4).Value = TextBox2.Text
            .Fields(5).Value = IdUserAktif
            .UpdateBatch()
        End With
        Call PutusKoneksi()
        Call cetak()
    End Sub

    Private Function EditDataOrder() As Boolean
        ' Both guards return False with a message. The caller then skips saving the pickup row and
        ' printing.
        If idCustomer = 0 Then

            MsgBox("ID Pelanggan belum ada, hubungi programmer!")
        ElseIf total = 0 Then

            MsgBox("Total Harga belum terisi. Hubungi Programer!")
        Else
            Call Koneksi()
            rs = New ADODB.Recordset
            ' Edits the row for idOrder. Field 7 receives the amount paid and field 8 receives the
            ' collected status.
            rs.Open("Select * From tOrder where id_order=" & idOrder, cn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
            With rs
                .Update()
                .Fields(7).Value = TextBox4.Text
                .Fields(8).Value = "Sudah Ambil"
                .UpdateBatch()
            End With
            Call PutusKoneksi()
            Return True
        End If
        Return False
    End Function

    Private Sub AmbilDataPerusahaan()
        Call Koneksi()
        rs = New ADODB.Recordset
        ' The rows are counted first, so an empty company table never has its first row read. The
        ' header fields then keep their earlier values.
        rs.Open("Select count(*) From perusahaan", cn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        If rs(0).Value <> 0 Then
            rs = New Recordset
            ' Only the first company row is used for the receipt header.
            rs.Open("Select * From perusahaan", cn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
            idPerusahaan = rs(0).Value
            nmPerusahaan = rs(1).Value
            alamatPerusahaan = rs(2).Value
            teleponPerusahaan = rs(3).Value
            Call PutusKoneksi()
        Else
            Call PutusKoneksi()
        End If
    End Sub

    Private Sub cetak()
        Call AmbilDataPerusahaan()

        Dim P As New VB6.Printer, Gr As String, i As Integer

        'Atur Printer
        Gr = StrDup(30, "-")
        P.CurrentX = 0
        P.CurrentY = 0
        P.FontName = "Courier New"
        P.FontSize = 12
        P.FontBold = True
        P.Print(nmPerusahaan)
        P.FontSize = 10
        P.Print(alamatPerusahaan)
        P.Print(teleponPerusahaan)
        P.FontBold = False
        P.Print(Gr)
        P.Print("       Nota Pengambilan       ")
        P.Print(Gr)
        P.Print("No. Order : " & TextBox1.Text)
        P.Print("Tanggal   : " & Format(DateTimePicker1.Value, "dd/MM/yyyy"))
        P.Print("Jam Ambil : " & TextBox2.Text)
        P.Print("Pelanggan : " & TextBox9.Text)
        P.Print("Kasir     : " & NmUserAktifLogin)
        P.Print(Gr)
        P.Print("        Detail Order         ")
        P.Print(Gr)
        For i = 0 To ListView1.Items.Count - 1
            With ListView1.Items(i)
                P.Print(.SubItems(0).Text)
                ' Right-aligns each line within 30 characters: 23 minus the four field lengths,
                ' plus 7 separator characters. For qty "2", unit "kg", price "7,000" and amount
                ' "14,000", that gives 9 spaces and 21 characters of text. The four fields must
                ' total at most 23 characters, since Space does not accept a negative count.
                P.Print(Space(23 - Len(.SubItems(3).Text) - Len(.SubItems(2).Text) - Len(.SubItems(4).Text) - Len(.SubItems(5).Text)) + .SubItems(2).Text + " " + .SubItems(3).Text + " x " + .SubItems(4).Text + " = " + .SubItems(5).Text)
            End With
        Next
        P.Print(Gr)
        ' The 16-character label, padding to 11 and "Rp." leave the number ending at column 30.
        ' For a total of 125,000 (7 characters), 4 spaces are added.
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
        P.Print()
        P.Print()
        ' EndDoc sends the gathered page to the printer. Without it, nothing is printed.
        P.EndDoc()

    End Sub
End Class
