''' <summary>
''' Lists the rows of t_ambil joined with tOrder, customer and pengguna, and opens a report viewer
''' filtered the same way. On load the columns are built, the filter controls are reset and every
''' row is loaded. After that, Button1 reloads the list by the category chosen in ComboBox1 (all,
''' customer name, customer address or period), and Button3 opens a report for that category. Each
''' loader runs a count query first and reads rows only when the count is nonzero, filling the
''' eleven columns in a fixed order and computing the order-to-pickup difference for each row. The
''' loaders share cn and rs, calling Koneksi before opening and PutusKoneksi afterwards, and the
''' name and address loaders need StrCari to be set by Button1_Click first.
''' </summary>
Public Class fRptDaftarAmbil
    ''' <summary>
    ''' Holds the result of the latest count query in the filtered loaders; CuciForm, IsiDataNama
    ''' and IsiDataPeriode reset it to 0, while the status label counts ListView1 items instead.
    ''' </summary>
    Dim JumRecord As Integer
    ''' <summary>
    ''' Search pattern for the name and address loaders: the text box contents with single quotes
    ''' doubled, wrapped in % wildcards, built in Button1_Click.
    ''' </summary>
    Dim StrCari As String
    ''' <summary>
    ''' Period bounds: TglAwal is midnight of DateTimePicker1's day and TglAkhir is 23:59:59 of
    ''' DateTimePicker2's day; they drive only the start-after-end check, while the queries format
    ''' the pickers directly.
    ''' </summary>
    Dim TglAwal, TglAkhir As Date
    ''' <summary>
    ''' Per-row scratch values: the tgl_ fields keep only the date and the jam_ fields only the time
    ''' of day, and the two are recombined to measure the elapsed time.
    ''' </summary>
    Dim tgl_Order, tgl_ambil As Date
    Dim jam_order, jam_ambil As Date
    ''' <summary>
    ''' Day, hour and minute parts of the elapsed time, stored as strings from TimeSpan integers and
    ''' concatenated into the Selisih column; the numeric comparison on selisih_menit relies on VB
    ''' converting the string.
    ''' </summary>
    Dim selisih_hari As String
    Dim selisih_jam As String
    Dim selisih_menit As String
    Private Sub ListView1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Order matters here: the columns exist before rows are added, CuciForm sets the category to
    ''' Semua before the full list loads, and maximizing last raises Resize so the layout is
    ''' stretched once data is shown.
    ''' </summary>
    Private Sub fRptDaftarAmbil_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call BikinKolomListView()
        Call CuciForm()
        Call MenampilkanData()
        Me.WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>
    ''' Defines eleven columns in the same order the loaders append subitems; the last one, Id
    ''' Ambil, has width 0 so it is hidden but still carries id_ambil for each row. Adding or moving
    ''' a column needs the same change in all four loaders.
    ''' </summary>
    Private Sub BikinKolomListView()
        With ListView1.Columns
            .Clear()
            .Add("Nomer Order/Nota", 100)
            .Add("Tanggal Order", 100)
            .Add("Jam Order", 100)
            .Add("Tanggal Ambil", 100)
            .Add("Jam Ambil", 100)
            .Add("Selisih", 150)
            .Add("Nama Pelanggan", 150)
            .Add("Alamat Pelanggan", 300)
            .Add("Nama User (Pengambilan)", 150)
            .Add("Total Tagihan", 100, HorizontalAlignment.Right)
            .Add("Id Ambil", 0)
        End With
    End Sub

    ''' <summary>
    ''' Resets the filter controls and empties the list without querying.
    ''' </summary>
    Private Sub CuciForm()
        StrCari = ""
        DateTimePicker1.Value = Now
        DateTimePicker2.Value = Now
        With ComboBox1
            .Items.Clear()
            .Items.Add("Semua")
            .Items.Add("Nama Pelanggan")
            .Items.Add("Alamat Pelanggan")
            .Items.Add("Periode")
        End With
        ' Setting index 0 raises ComboBox1_SelectedIndexChanged, whose case 0 disables the text
        ' box and both pickers, so the form starts in the all-records mode.
        ComboBox1.SelectedIndex = 0
        TextBox1.Text = ""
        Button1.Enabled = True

        ListView1.Items.Clear()
        JumRecord = 0
    End Sub

    ''' <summary>
    ''' Loads every joined row with no filter; the count is taken over t_ambil alone, and the joined
    ''' query is opened and walked to EOF only when that count is nonzero.
    ''' </summary>
    Private Sub MenampilkanData()
        ListView1.Items.Clear()

        Call Koneksi()
        'MENCARI RECORD MAKSIMUM
        rs = New ADODB.Recordset
        rs.Open("Select count(*) From t_ambil", cn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        If rs.Fields(0).Value <> 0 Then
            rs = New ADODB.Recordset
            ' Field order fixes the indexes used below: 0 id_ambil, 1 no_nota, 2 tgl_order, 3
            ' jam_order, 4 tgl_ambil, 5 jam_ambil, 6 nm_customer, 7 alamat, 8 nm_user, 9
            ' total_harga. The joins are written in the WHERE clause, so a row without a matching
            ' order, customer or user does not appear.
            rs.Open("Select a.id_ambil, a.no_nota, o.tgl_order, o.jam_order, a.tgl_ambil, a.jam_ambil, c.nm_customer, c.alamat, u.nm_user, o.total_harga From t_ambil a, tOrder o, customer c, pengguna u Where o.id_order=a.id_order and c.id_customer=o.id_customer and u.id_user=a.id_user Order By a.id_ambil asc", cn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
            rs.MoveFirst()
            Do While Not rs.EOF
                With ListView1.Items
                    ' The item text is no_nota, the first column; every later cell is reached
                    ' through Items.Count - 1, the item just added.
                    .Add(rs.Fields(1).Value, 0)
                    ' Alternates row colours by the new item's index: index 0 gets LightCyan, 1
                    ' Azure, 2 LightCyan, and so on.
                    If ((ListView1.Items.Count - 1) Mod 2) = 1 Then
                        .Item(ListView1.Items.Count - 1).BackColor = Color.Azure
                    Else
                        .Item(ListView1.Items.Count - 1).BackColor = Color.LightCyan
                    End If
                    .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(2).Value)
                    ' Only the date part is kept; the time of day comes from jam_order.
                    tgl_Order = CDate(rs.Fields(2).Value).Date
                    .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(3).Value)
                    ' Only the time of day is used, added to the date below.
                    jam_order = Format(rs.Fields(3).Value, "HH:mm:ss")
                    ' The pickup date is shown as dd/MM/yyyy, while the order date and both times
                    ' are shown as the recordset returns them.
                    .Item(ListView1.Items.Count - 1).SubItems.Add(Format(rs.Fields(4).Value, "dd/MM/yyyy"))
                    tgl_ambil = CDate(rs.Fields(4).Value).Date
                    .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(5).Value)
                    jam_ambil = Format(rs.Fields(5).Value, "HH:mm:ss")

                    ' The difference is the time elapsed from the order's date and time to the
                    ' pickup's, split into days, hours and minutes. Example: order 20:50 and pickup
                    ' 08:30 the next day give "0 hari, 11 jam, 40 menit.".
                    Dim lama As TimeSpan = tgl_ambil.Add(jam_ambil.TimeOfDay) - tgl_Order.Add(jam_order.TimeOfDay)
                    selisih_hari = lama.Days
                    selisih_jam = lama.Hours
                    selisih_menit = lama.Minutes
                    Dim menit As Object
                    ' TimeSpan.Minutes is negative only when the whole span is, that is when the
                    ' pickup precedes the order; 60 is then added, so a span of minus 20 minutes
                    ' shows 40 minutes, while days and hours keep their own values.
                    If selisih_menit < 0 Then
                        menit = 60 + selisih_menit
                    Else
                        menit = selisih_menit
                    End If
                    ' Example text: a span of 2 days, 3 hours and 5 minutes gives "2 hari, 3 jam,
                    ' 5 menit.".
                    .Item(ListView1.Items.Count - 1).SubItems.Add(selisih_hari & " hari, " & selisih_jam & " jam, " & menit & " menit.")


                    .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(6).Value)
                    .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(7).Value)
                    .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(8).Value)
                    ' Totals are grouped in thousands with no decimals, so 1500000 shows as
                    ' 1,500,000 with the current culture's separator, and 0 shows as 0.
                    .Item(ListView1.Items.Count - 1).SubItems.Add(Format(rs.Fields(9).Value, "###,###,##0"))
                    ' id_ambil goes into the hidden last column.
                    .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(0).Value)
                End With
                rs.MoveNext()
            Loop
            ' Both branches call PutusKoneksi and then report the item count, which is 0 in the
            ' empty branch because the list was cleared at the start.
            Call PutusKoneksi()
            Label3.Text = "Jumlah data = " & ListView1.Items.Count & " data."
        Else
            Call PutusKoneksi()
            Label3.Text = "Jumlah data = " & ListView1.Items.Count & " data."
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Keeps fixed margins as the form resizes: at a width of 1024 the list is 981 wide, Button2
    ''' sits at 920 and Button3 at 836. GroupBox2 and the list shrink with the height, while the
    ''' buttons and Label3 stay 68 and 63 pixels below the top of the bottom edge offset.
    ''' </summary>
    Private Sub fRptDaftarAmbil_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        GroupBox1.Width = Me.Width - 29
        GroupBox2.Width = Me.Width - 29

        ListView1.Width = Me.Width - 43

        GroupBox2.Height = Me.Height - 179
        ListView1.Height = Me.Height - 204

        Button2.Left = Me.Width - 104
        Button3.Left = Me.Width - 188

        Button2.Top = Me.Height - 68
        Button3.Top = Me.Height - 68

        Label3.Top = Me.Height - 63
    End Sub

    ''' <summary>
    ''' Enables only the inputs the chosen category uses: the text box for name (1) and address (2),
    ''' the date pickers for period (3), and neither for all (0); -1 also disables Button1. Every
    ''' case resets the pickers to now, so switching category discards earlier input.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        Select Case ComboBox1.SelectedIndex
            Case -1
                TextBox1.Enabled = False
                Button1.Enabled = False
                TextBox1.Text = ""
                DateTimePicker1.Value = Now
                DateTimePicker2.Value = Now
                DateTimePicker1.Enabled = False
                DateTimePicker2.Enabled = False
            Case 0
                TextBox1.Enabled = False
                Button1.Enabled = True
                TextBox1.Text = ""
                DateTimePicker1.Value = Now
                DateTimePicker2.Value = Now
                DateTimePicker1.Enabled = False
                DateTimePicker2.Enabled = False
            Case 1
                TextBox1.Enabled = True
                Button1.Enabled = True
                DateTimePicker1.Value = Now
                DateTimePicker2.Value = Now
                DateTimePicker1.Enabled = False
                DateTimePicker2.Enabled = False
                TextBox1.Text = ""
                TextBox1.Focus()
            Case 2
                TextBox1.Enabled = True
                Button1.Enabled = True
                DateTimePicker1.Value = Now
                DateTimePicker2.Value = Now
                DateTimePicker1.Enabled = False
                DateTimePicker2.Enabled = False
                TextBox1.Text = ""
                TextBox1.Focus()
            Case 3
                TextBox1.Text = ""
                TextBox1.Enabled = False
                Button1.Enabled = True
                TextBox1.Text = ""
                DateTimePicker1.Value = Now
                DateTimePicker2.Value = Now
                DateTimePicker1.Enabled = True
                DateTimePicker2.Enabled = True
                DateTimePicker1.Focus()
        End Select
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Call PrintDaftarAmbil()
    End Sub

    ''' <summary>
    ''' Maps the same categories to reports: all and name open the viewer, address only shows a
    ''' message, and period checks the dates first.
    ''' </summary>
    Private Sub PrintDaftarAmbil()
        Select Case ComboBox1.SelectedIndex
            Case -1
                MsgBox("Anda belum memilih kategori pencarian!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Informasi")
                ComboBox1.Focus()
            Case 0
                Call CetakSemua()
            Case 1
                Call CetakBerdasarNama()
                TextBox1.Focus()
            Case 2
                Call CetakBerdasarAlamat()
                TextBox1.Focus()
            Case 3
                Call CetakBerdasarPeriode()
        End Select
    End Sub

    ''' <summary>
    ''' Builds the report object, attaches it to the viewer form's CrvDataAmbil, sets the database
    ''' logon and shows the viewer as an MDI child of fUtama; no selection formula is set.
    ''' </summary>
    Private Sub CetakSemua()
        Dim cetakdaftarambil As New CetakDaftarAmbil
        Dim cetakdata As New fCetakDataPengambilan
        cetakdata.CrvDataAmbil.ReportSource = cetakdaftarambil
        cetakdaftarambil.SetDatabaseLogon("", "YOUR_DB_PASSWORD")
        cetakdata.MdiParent = fUtama
        cetakdata.Show()
    End Sub

    Private Sub CetakBerdasarNama()
        Dim cetakdaftarambil As New CetakDaftarAmbil
        Dim cetakdata As New fCetakDataPengambilan
        cetakdata.CrvDataAmbil.ReportSource = cetakdaftarambil
        cetakdaftarambil.SetDatabaseLogon("", "YOUR_DB_PASSWORD")
        ' Selection formula with * wildcards on both sides, so the typed text matches anywhere in
        ' nm_customer of the report's qAmbil1 source; single quotes are doubled, as in the SQL
        ' search.
        cetakdata.CrvDataAmbil.SelectionFormula = "{qAmbil1.nm_customer} like '*" & TextBox1.Text.Replace("'", "''") & "*'"
        cetakdata.MdiParent = fUtama
        cetakdata.Show()
    End Sub

    Private Sub CetakBerdasarAlamat()
        ' Address printing is refused with a message, and no report object is created.
        MsgBox("Maaf, tidak bisa mencetak berdasarkan alamat pelanggan. " & Chr(13) & "Ini disebabkan karena kertasnya tidak muat. ", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Informasi")
    End Sub

    Private Sub CetakBerdasarPeriode()
        TglAwal = DateTimePicker1.Value.Date
        ' Example of the check: if DateTimePicker1 is on a later day than DateTimePicker2, TglAwal
        ' at that day's midnight exceeds TglAkhir at 23:59:59 of the earlier day and the message
        ' is shown. The same day on both pickers passes, since midnight precedes 23:59:59.
        TglAkhir = DateTimePicker2.Value.Date.Add(New TimeSpan(23, 59, 59))
        If TglAwal > TglAkhir Then
            MsgBox("Tanggal Awal tidak boleh lebih besar dari tanggal akhir!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Informasi")
            DateTimePicker1.Focus()
            Exit Sub
        Else
            Dim cetakdaftarambil As New CetakDaftarAmbil
            Dim cetakdata As New fCetakDataPengambilan
            cetakdata.CrvDataAmbil.ReportSource = cetakdaftarambil
            cetakdaftarambil.SetDatabaseLogon("", "YOUR_DB_PASSWORD")
            ' The filter covers whole days, formatting the picker values as date literals from
            ' 00:00:00 of the first day to 23:59:59 of the last, which matches the bounds checked
            ' above.
            cetakdata.CrvDataAmbil.SelectionFormula = "{qAmbil1.tgl_ambil} >= #" & Format(DateTimePicker1.Value, "yyyy/MM/dd 00:00:00") & "# and {qAmbil1.tgl_ambil} <= #" & Format(DateTimePicker2.Value, "yyyy/MM/dd 23:59:59") & "#"
            cetakdata.MdiParent = fUtama
            cetakdata.Show()
        End If
    End Sub

    ''' <summary>
    ''' Runs the search for the chosen category. StrCari is rebuilt on every click before any loader
    ''' runs: typing ab'c gives %ab''c%, and an empty box gives %%, which in LIKE matches any
    ''' non-null value.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        StrCari = ""
        StrCari = "%" & TextBox1.Text.Replace("'", "''") & "%"
        Select Case ComboBox1.SelectedIndex
            Case -1
                MsgBox("Kategori Pencarian Belum Diisi!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Informasi")
                ComboBox1.Focus()
            Case 0
                ' Category 0 ignores StrCari and reloads everything.
                Call MenampilkanData()
                ComboBox1.Focus()
            Case 1
                Call IsiDataNama()
                TextBox1.Focus()
                ' Selecting the whole text lets the next typed search replace the previous one.
                TextBox1.SelectionStart = 0
                TextBox1.SelectionLength = Len(TextBox1.Text)
                TextBox1.Focus()
            Case 2
                Call IsiDataAlamat()
                TextBox1.Focus()
                TextBox1.SelectionStart = 0
                TextBox1.SelectionLength = Len(TextBox1.Text)
                TextBox1.Focus()
            Case 3
                Call IsiDataPeriode()
                TextBox1.Focus()
                TextBox1.SelectionStart = 0
                TextBox1.SelectionLength = Len(TextBox1.Text)
                TextBox1.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Loads rows whose nm_customer matches StrCari; the count query applies the same customer
    ''' filter with the order and pickup joins, and rows are read only when that count is nonzero.
    ''' </summary>
    Private Sub IsiDataNama()
        ListView1.Items.Clear()
        JumRecord = 0
        Call Koneksi()
        'MENCARI RECORD MAKSIMUM
        rs = New ADODB.Recordset
        rs.Open("select count(*) from customer c, tOrder o, t_ambil a Where c.id_customer=o.id_customer and o.id_order=a.id_order and c.nm_customer like '" & StrCari & "'", cn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        If rs.Fields(0).Value <> 0 Then
            JumRecord = rs.Fields(0).Value
            rs = New ADODB.Recordset
            rs.Open("Select a.id_ambil, a.no_nota, o.tgl_order, o.jam_order, a.tgl_ambil, a.jam_ambil, c.nm_customer, c.alamat, u.nm_user, o.total_harga From t_ambil a, tOrder o, customer c, pengguna u Where o.id_order=a.id_order and o.id_customer=c.id_customer and u.id_user=a.id_user and c.nm_customer like '" & StrCari & "' Order By a.id_ambil asc", cn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
            rs.MoveFirst()
            Do While Not rs.EOF
                With ListView1.Items
                    .Add(rs.Fields(1).Value, 0)
                    If ((ListView1.Items.Count - 1) Mod 2) = 1 Then
                        .Item(ListView1.Items.Count - 1).BackColor = Color.Azure
                    Else
                        .Item(ListView1.Items.Count - 1).BackColor = Color.LightCyan
                    End If
                    .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(2).Value)
                    tgl_Order = CDate(rs.Fields(2).Value).Date
                    .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(3).Value)
                    ' Assigning the formatted HH:mm:ss text to a Date parses it back into a Date;
                    ' only its TimeOfDay is used in the subtraction below.
                    jam_order = Format(rs.Fields(3).Value, "HH:mm:ss")
                    .Item(ListView1.Items.Count - 1).SubItems.Add(Format(rs.Fields(4).Value, "dd/MM/yyyy"))
                    tgl_ambil = CDate(rs.Fields(4).Value).Date
                    .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(5).Value)
                    jam_ambil = Format(rs.Fields(5).Value, "HH:mm:ss")

                    ' Subtracts the recombined timestamps; Days counts whole days, so an order at
                    ' 20:50 picked up 30 hours later yields 1 day, 6 hours and 0 minutes.
                    Dim lama As TimeSpan = tgl_ambil.Add(jam_ambil.TimeOfDay) - tgl_Order.Add(jam_order.TimeOfDay)
                    selisih_hari = lama.Days
                    selisih_jam = lama.Hours
                    selisih_menit = lama.Minutes
                    Dim menit As Object
                    If selisih_menit < 0 Then
                        menit = 60 + selisih_menit
                    Else
                        menit = selisih_menit
                    End If
                    .Item(ListView1.Items.Count - 1).SubItems.Add(selisih_hari & " hari, " & selisih_jam & " jam, " & menit & " menit.")


                    .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(6).Value)
                    .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(7).Value)
                    .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(8).Value)
                    .Item(ListView1.Items.Count - 1).SubItems.Add(Format(rs.Fields(9).Value, "###,###,##0"))
                    .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(0).Value)
                End With
                rs.MoveNext()
            Loop
            Call PutusKoneksi()
            Label3.Text = "Jumlah data = " & ListView1.Items.Count & " data."
        Else
            Call PutusKoneksi()
            Label3.Text = "Jumlah data = " & ListView1.Items.Count & " data."
        End If
    End Sub

    ''' <summary>
    ''' Same flow as IsiDataNama, but matches StrCari against c.alamat in both the count and the row
    ''' query.
    ''' </summary>
    Private Sub IsiDataAlamat()
        ListView1.Items.Clear()
        Call Koneksi()
        'MENCARI RECORD MAKSIMUM
        rs = New ADODB.Recordset
        rs.Open("select count(*) from customer c, tOrder o, t_ambil a Where c.id_customer=o.id_customer and o.id_order=a.id_order and c.alamat like '" & StrCari & "'", cn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        If rs.Fields(0).Value <> 0 Then
            ' JumRecord takes the count, which is nonzero here.
            JumRecord = rs.Fields(0).Value
            rs = New ADODB.Recordset
            rs.Open("Select a.id_ambil, a.no_nota, o.tgl_order, o.jam_order, a.tgl_ambil, a.jam_ambil, c.nm_customer, c.alamat, u.nm_user, o.total_harga From t_ambil a, tOrder o, customer c, pengguna u Where o.id_order=a.id_order and o.id_customer=c.id_customer and u.id_user=a.id_user and c.alamat like '" & StrCari & "' Order By a.id_ambil asc", cn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
            rs.MoveFirst()
            Do While Not rs.EOF
                With ListView1.Items
                    .Add(rs.Fields(1).Value, 0)
                    If ((ListView1.Items.Count - 1) Mod 2) = 1 Then
                        .Item(ListView1.Items.Count - 1).BackColor = Color.Azure
                    Else
                        .Item(ListView1.Items.Count - 1).BackColor = Color.LightCyan
                    End If
                    .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(2).Value)
                    tgl_Order = CDate(rs.Fields(2).Value).Date
                    .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(3).Value)
                    jam_order = Format(rs.Fields(3).Value, "HH:mm:ss")
                    .Item(ListView1.Items.Count - 1).SubItems.Add(Format(rs.Fields(4).Value, "dd/MM/yyyy"))
                    tgl_ambil = CDate(rs.Fields(4).Value).Date
                    .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(5).Value)
                    jam_ambil = Format(rs.Fields(5).Value, "HH:mm:ss")

                    Dim lama As TimeSpan = tgl_ambil.Add(jam_ambil.TimeOfDay) - tgl_Order.Add(jam_order.TimeOfDay)
                    selisih_hari = lama.Days
                    selisih_jam = lama.Hours
                    selisih_menit = lama.Minutes
                    Dim menit As Object
                    If selisih_menit < 0 Then
                        menit = 60 + selisih_menit
                    Else
                        menit = selisih_menit
                    End If
                    .Item(ListView1.Items.Count - 1).SubItems.Add(selisih_hari & " hari, " & selisih_jam & " jam, " & menit & " menit.")


                    .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(6).Value)
                    .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(7).Value)
                    .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(8).Value)
                    .Item(ListView1.Items.Count - 1).SubItems.Add(Format(rs.Fields(9).Value, "###,###,##0"))
                    .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(0).Value)
                End With
                rs.MoveNext()
            Loop
            Call PutusKoneksi()
            Label3.Text = "Jumlah data = " & ListView1.Items.Count & " data."
        Else
            Call PutusKoneksi()
            Label3.Text = "Jumlah data = " & ListView1.Items.Count & " data."
        End If
    End Sub

    ''' <summary>
    ''' Loads rows whose tgl_ambil lies in the chosen whole-day range, after the same
    ''' start-after-end check used for printing; if the check fails, the list keeps its previous
    ''' contents because it is cleared only after the check passes.
    ''' </summary>
    Private Sub IsiDataPeriode()
        JumRecord = 0
        TglAwal = DateTimePicker1.Value.Date
        TglAkhir = DateTimePicker2.Value.Date.Add(New TimeSpan(23, 59, 59))
        If TglAwal > TglAkhir Then
            MsgBox("Tanggal Awal tidak boleh lebih besar dari tanggal akhir!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Informasi")
            DateTimePicker2.Focus()
            Exit Sub
        Else
            ListView1.Items.Clear()
            Call Koneksi()
            'MENDAPATKAN JUMLAH RECORD MAKSIMUM
            rs = New ADODB.Recordset
            ' #-delimited date literals bound the range, and BETWEEN includes both ends, so
            ' pickups at 00:00:00 on the first day and 23:59:59 on the last are counted.
            rs.Open("select count(*) from customer c, tOrder o, t_ambil a Where c.id_customer=o.id_customer and o.id_order=a.id_order and a.tgl_ambil between #" & Format(DateTimePicker1.Value, "yyyy/MM/dd 00:00:00") & "# and #" & Format(DateTimePicker2.Value, "yyyy/MM/dd 23:59:59") & "# ", cn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
            If rs.Fields(0).Value <> 0 Then
                ' JumRecord takes the count from the count query, which joins customer, tOrder and
                ' t_ambil with the same date filter.
                JumRecord = rs.Fields(0).Value
                'MENGISI LISTVIEW
                rs = New ADODB.Recordset
                rs.Open("Select a.id_ambil, a.no_nota, o.tgl_order, o.jam_order, a.tgl_ambil, a.jam_ambil, c.nm_customer, c.alamat, u.nm_user, o.total_harga From t_ambil a, tOrder o, customer c, pengguna u Where o.id_order=a.id_order and o.id_customer=c.id_customer and u.id_user=a.id_user and a.tgl_ambil between #" & Format(DateTimePicker1.Value, "yyyy/MM/dd 00:00:00") & "# and #" & Format(DateTimePicker2.Value, "yyyy/MM/dd 23:59:59") & "# Order By a.id_ambil asc", cn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
                rs.MoveFirst()
                Do While Not rs.EOF
                    With ListView1.Items
                        .Add(rs.Fields(1).Value, 0)
                        If ((ListView1.Items.Count - 1) Mod 2) = 1 Then
                            .Item(ListView1.Items.Count - 1).BackColor = Color.Azure
                        Else
                            .Item(ListView1.Items.Count - 1).BackColor = Color.LightCyan
                        End If
                        .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(2).Value)
                        tgl_Order = CDate(rs.Fields(2).Value).Date
                        .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(3).Value)
                        jam_order = Format(rs.Fields(3).Value, "HH:mm:ss")
                        .Item(ListView1.Items.Count - 1).SubItems.Add(Format(rs.Fields(4).Value, "dd/MM/yyyy"))
                        tgl_ambil = CDate(rs.Fields(4).Value).Date
                        .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(5).Value)
                        jam_ambil = Format(rs.Fields(5).Value, "HH:mm:ss")

                        ' Same elapsed-time computation as the other loaders: the date parts and
                        ' the time-of-day parts are joined into full timestamps before
                        ' subtracting.
                        Dim lama As TimeSpan = tgl_ambil.Add(jam_ambil.TimeOfDay) - tgl_Order.Add(jam_order.TimeOfDay)
                        selisih_hari = lama.Days
                        selisih_jam = lama.Hours
                        selisih_menit = lama.Minutes
                        Dim menit As Object
                        If selisih_menit < 0 Then
                            menit = 60 + selisih_menit
                        Else
                            menit = selisih_menit
                        End If
                        .Item(ListView1.Items.Count - 1).SubItems.Add(selisih_hari & " hari, " & selisih_jam & " jam, " & menit & " menit.")


                        .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(6).Value)
                        .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(7).Value)
                        .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(8).Value)
                        .Item(ListView1.Items.Count - 1).SubItems.Add(Format(rs.Fields(9).Value, "###,###,##0"))
                        .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(0).Value)

                    End With
                    rs.MoveNext()
                Loop
                Call PutusKoneksi()
                Label3.Text = "Jumlah data = " & ListView1.Items.Count & " data."
            Else
                Call PutusKoneksi()
                Label3.Text = "Jumlah data = " & ListView1.Items.Count & " data."
            End If
        End If
    End Sub

    ''' <summary>
    ''' Pressing Enter in the text box runs the search as if Button1 were clicked; Keys.Enter has
    ''' the value 13, the same as the carriage return character code.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            Button1.PerformClick()
        End If
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

End Class
