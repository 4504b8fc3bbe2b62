' Shows a searchable list of orders joined with customer and user names, and opens printable
' reports of the same list. The form load builds the columns, resets the filter controls and loads
' every order; after that, the search button sends the chosen category in ComboBox1 to one of the
' IsiData methods. Each of those methods uses the shared cn and rs objects in the same order:
' Koneksi, a count query, a detail query if the count is not zero, then PutusKoneksi. The print
' button reads the same filter controls and builds a report selection formula for a viewer form.
Imports ADODB

''' <summary>
''' ComboBox1 index is the single switch for both searching and printing: 0 is all orders, 1 is
''' customer name, 2 is address, 3 is date period and 4 is pickup status. Every list filler writes
''' the same eleven columns in the same order.
''' </summary>
Public Class fRptDaftarOrder
    ''' <summary>
    ''' Set from the count query of the last filtered search and reset to 0 before each search; the
    ''' status label uses ListView1.Items.Count, not this value.
    ''' </summary>
    Dim JumRecord As Integer
    ''' <summary>
    ''' LIKE pattern for the name and address searches, built in Button1_Click from TextBox1 with %
    ''' on both sides.
    ''' </summary>
    Dim StrCari As String
    ''' <summary>
    ''' Start of the date range at midnight; used only to check that the range is not reversed.
    ''' </summary>
    Dim TglAwal As Date
    ''' <summary>
    ''' End of the date range at 23:59:59, so that a range which starts and ends on the same day
    ''' still passes the check.
    ''' </summary>
    Dim TglAkhir As Date

    ''' <summary>
    ''' Order matters here: the columns must exist before MenampilkanData adds sub-items, and
    ''' CuciForm must reset ComboBox1 to "Semua" before any search can run.
    ''' </summary>
    Private Sub fRptDaftarOrder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call BikinKolomListView()
        Call CuciForm()
        Call MenampilkanData()
        Me.WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>
    ''' Column order matches the sub-item order in every list filler. The first column holds the
    ''' item text (no_order); each later column takes one SubItems.Add in sequence. The last column,
    ''' width 0, holds id_order, so the id stays in each row without being shown.
    ''' </summary>
    Private Sub BikinKolomListView()
        With ListView1.Columns
            .Clear()
            .Add("Nomer Order", 100)
            .Add("Tanggal Order", 100)
            .Add("Jam Order", 100)
            .Add("Nama Pelanggan", 150)
            .Add("Alamat Pelanggan", 300)
            .Add("Nama User", 100)
            .Add("Total Tagihan", 100, HorizontalAlignment.Right)
            .Add("Total Pembayaran", 150, HorizontalAlignment.Right)
            .Add("Lebih/Kurang", 150, HorizontalAlignment.Right)
            .Add("Status Ambil", 150)
            .Add("Id Order", 0)
        End With
    End Sub

    ''' <summary>
    ''' Resets the filter controls to their starting state and empties the list. Setting
    ''' ComboBox1.SelectedIndex to 0 after Items.Clear moves it from -1 to 0, which fires
    ''' ComboBox1_SelectedIndexChanged (Case 0); that handler also disables both date pickers, which
    ''' this method does not touch.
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
            .Items.Add("Status Ambil")
        End With
        With ComboBox2
            .Items.Clear()
            .Items.Add("Semua")
            .Items.Add("Sudah Ambil")
            .Items.Add("Belum Ambil")
        End With

        ' Selecting index 0 here also makes Button1 and Button3 act on "Semua" even if the user
        ' presses them before choosing any category.
        ComboBox1.SelectedIndex = 0
        ComboBox2.SelectedIndex = 0
        TextBox1.Text = ""
        ' Locked again after the change event, so that only the category handler unlocks the text
        ' box for name or address searches.
        TextBox1.Enabled = False
        ComboBox2.Enabled = False
        Button1.Enabled = True
        ListView1.Items.Clear()
        JumRecord = 0
    End Sub

    ''' <summary>
    ''' Loads every order with no filter. The count query runs first, and the detail query opens and
    ''' calls MoveFirst only when that count is not zero, because MoveFirst on an empty ADO
    ''' recordset raises an error. If the count is zero, the list stays empty and the label reports
    ''' 0.
    ''' </summary>
    Private Sub MenampilkanData()
        ListView1.Items.Clear()

        Koneksi()
        rs = New ADODB.Recordset
        rs.Open("Select count(*) From tOrder", cn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
        If rs.Fields(0).Value <> 0 Then
            rs = New ADODB.Recordset
            ' Field positions in this SELECT are fixed and the loop reads them by index: 0
            ' id_order, 1 no_order, 2 to 6 date, time, customer, address and user, 7 to 9 amounts,
            ' 10 status. lebih_kurang is paid minus billed, so a payment of 50000 on a bill of
            ' 45000 gives 5000, and underpayment gives a negative value.
            rs.Open("Select o.id_order, o.no_order, o.tgl_order, o.jam_order, p.nm_customer, p.alamat, u.nm_user, o.total_harga, o.total_bayar, (total_bayar-total_harga) as lebih_kurang, o.status_ambil From tOrder o, customer p, pengguna u Where o.id_customer=p.id_customer and u.id_user = o.id_user Order By o.id_order asc", cn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
            rs.MoveFirst()

            Do While Not rs.EOF
                With ListView1.Items
                    .Add(rs.Fields(1).Value, 0)
                    ' Alternating row colours from the zero-based index of the row just added: the
                    ' first row (index 0, 0 Mod 2 = 0) is LightCyan, the second (index 1) is
                    ' Azure, and so on.
                    If (ListView1.Items.Count - 1) Mod 2 = 1 Then
                        .Item(ListView1.Items.Count - 1).BackColor = Color.Azure
                    Else
                        .Item(ListView1.Items.Count - 1).BackColor = Color.LightCyan
                    End If
                    .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(2).Value)
                    .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(3).Value)
                    .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(4).Value)
                    .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(5).Value)
                    .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(6).Value)
                    ' The format "###,###,##0" groups thousands and always shows at least one
                    ' digit, so 1500000 shows as 1,500,000 (with the culture's group separator)
                    ' and 0 shows as 0 instead of an empty string.
                    .Item(ListView1.Items.Count - 1).SubItems.Add(Format(rs.Fields(7).Value, "###,###,##0"))
                    .Item(ListView1.Items.Count - 1).SubItems.Add(Format(rs.Fields(8).Value, "###,###,##0"))
                    .Item(ListView1.Items.Count - 1).SubItems.Add(Format(rs.Fields(9).Value, "###,###,##0"))
                    .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(10).Value)
                    ' id_order is added last, so it lands in the hidden zero-width "Id Order"
                    ' column.
                    .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(0).Value)
                End With
                rs.MoveNext()
            Loop
            ' The connection is released only after the loop, because the recordset is still being
            ' read until then.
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
    ''' Keeps the layout fitted to the form by fixed offsets from its current size. For example, a
    ''' form 1000 pixels wide gives group boxes 970 wide, a list 954 wide, Button2 at left 896 and
    ''' Button3 at left 812. The buttons and the label follow the bottom edge in the same way.
    ''' </summary>
    Private Sub fRptDaftarOrder_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        GroupBox1.Width = Me.Width - 30
        GroupBox2.Width = Me.Width - 30
        ListView1.Width = Me.Width - 46

        GroupBox2.Height = Me.Height - 207
        ListView1.Height = Me.Height - 231

        Button2.Left = Me.Width - 104
        Button3.Left = Me.Width - 188

        Button2.Top = Me.Height - 68
        Button3.Top = Me.Height - 68
        Label3.Top = Me.Height - 63
    End Sub

    ''' <summary>
    ''' StrCari is rebuilt on every click, even for the period and status categories, which ignore
    ''' it. Doubling single quotes keeps a typed quote inside the SQL string literal: ab'c becomes
    ''' %ab''c%. An empty text box gives %%, which matches any non-null name or address.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        StrCari = ""
        StrCari = "%" & Replace(TextBox1.Text, "'", "''") & "%"
        Select Case ComboBox1.SelectedIndex
            ' Index -1 happens only if the selection is cleared, since CuciForm always starts at
            ' 0.
            Case -1
                MsgBox("Kategori Pencarian Belum Diisi!", vbOKOnly + vbInformation, "Informasi")
                ComboBox1.Focus()
            Case 0
                Call MenampilkanData()
                ComboBox1.Focus()
            Case 1
                ' After a search, the search text is focused and fully selected, so the next
                ' typing replaces the old term.
                Call IsiDataNama()
                TextBox1.Focus()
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
            Case 4
                Call IsiDataStatus()
                TextBox1.Focus()
                TextBox1.SelectionStart = 0
                TextBox1.SelectionLength = Len(TextBox1.Text)
                TextBox1.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Name search. It joins customer to tOrder for the count and adds the pengguna join for the
    ''' rows. Because the row query needs a matching user, an order without one is counted in
    ''' JumRecord but is not listed.
    ''' </summary>
    Private Sub IsiDataNama()
        ListView1.Items.Clear()
        JumRecord = 0
        Koneksi()
        rs = New ADODB.Recordset
        ' StrCari is inserted straight into the SQL text, so the quote doubling in Button1_Click
        ' is what keeps the literal intact.
        rs.Open("select count(*) from customer c, tOrder o Where c.id_customer=o.id_customer and c.nm_customer like '" & StrCari & "'", cn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
        If rs.Fields(0).Value <> 0 Then
            JumRecord = rs.Fields(0).Value
            rs = New ADODB.Recordset
            rs.Open("Select o.id_order, o.no_order, o.tgl_order, o.jam_order, c.nm_customer, c.alamat, u.nm_user, o.total_harga, o.total_bayar, (total_bayar-total_harga) as lebih_kurang, o.status_ambil From tOrder o, customer c, pengguna u Where o.id_customer=c.id_customer and u.id_user=o.id_user and c.nm_customer like '" & StrCari & "' Order By o.id_order asc", cn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
            rs.MoveFirst()

            Do While Not rs.EOF
                With ListView1.Items
                    .Add(rs.Fields(1).Value, 0)
                    If (ListView1.Items.Count - 1) Mod 2 = 1 Then
                        .Item(ListView1.Items.Count - 1).BackColor = Color.Azure
                    Else
                        .Item(ListView1.Items.Count - 1).BackColor = Color.LightCyan
                    End If
                    .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(2).Value)
                    .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(3).Value)
                    .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(4).Value)
                    .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(5).Value)
                    .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(6).Value)
                    .Item(ListView1.Items.Count - 1).SubItems.Add(Format(rs.Fields(7).Value, "###,###,##0"))
                    .Item(ListView1.Items.Count - 1).SubItems.Add(Format(rs.Fields(8).Value, "###,###,##0"))
                    .Item(ListView1.Items.Count - 1).SubItems.Add(Format(rs.Fields(9).Value, "###,###,##0"))
                    .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(10).Value)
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
    ''' Same flow as IsiDataNama, but the LIKE pattern is matched against the customer address.
    ''' </summary>
    Private Sub IsiDataAlamat()
        ListView1.Items.Clear()
        JumRecord = 0
        Koneksi()
        rs = New ADODB.Recordset
        rs.Open("select count(*) from customer c, tOrder o Where c.id_customer=o.id_customer and alamat like '" & StrCari & "'", cn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
        If rs.Fields(0).Value <> 0 Then
            JumRecord = rs.Fields(0).Value
            rs = New ADODB.Recordset
            rs.Open("Select o.id_order, o.no_order, o.tgl_order, o.jam_order, c.nm_customer, c.alamat, u.nm_user, o.total_harga, o.total_bayar, (total_bayar-total_harga) as lebih_kurang, o.status_ambil From tOrder o, customer c, pengguna u Where o.id_customer=c.id_customer and u.id_user=o.id_user and c.alamat like '" & StrCari & "' Order By o.id_order asc", cn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
            rs.MoveFirst()

            Do While Not rs.EOF
                With ListView1.Items
                    .Add(rs.Fields(1).Value, 0)
                    If (ListView1.Items.Count - 1) Mod 2 = 1 Then
                        .Item(ListView1.Items.Count - 1).BackColor = Color.Azure
                    Else
                        .Item(ListView1.Items.Count - 1).BackColor = Color.LightCyan
                    End If
                    .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(2).Value)
                    .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(3).Value)
                    .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(4).Value)
                    .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(5).Value)
                    .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(6).Value)
                    .Item(ListView1.Items.Count - 1).SubItems.Add(Format(rs.Fields(7).Value, "###,###,##0"))
                    .Item(ListView1.Items.Count - 1).SubItems.Add(Format(rs.Fields(8).Value, "###,###,##0"))
                    .Item(ListView1.Items.Count - 1).SubItems.Add(Format(rs.Fields(9).Value, "###,###,##0"))
                    .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(10).Value)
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
    ''' Checks the date range before touching the list. An invalid range therefore leaves the
    ''' previous results on screen. For example, a start of day 10 becomes 00:00 on the 10th and an
    ''' end of day 9 becomes 23:59:59 on the 9th, so start &gt; end and the method exits with a
    ''' message.
    ''' </summary>
    Private Sub IsiDataPeriode()
        JumRecord = 0
        TglAwal = DateTimePicker1.Value.Date
        TglAkhir = DateTimePicker2.Value.Date.Add(New TimeSpan(23, 59, 59))
        If TglAwal > TglAkhir Then
            MsgBox("Tanggal Awal tidak boleh lebih besar dari tanggal akhir!", vbOKOnly + vbInformation, "Informasi")
            DateTimePicker2.Focus()
            Exit Sub
        End If
        ListView1.Items.Clear()
        Koneksi()
        rs = New ADODB.Recordset
        ' The SQL uses hash-delimited date literals taken straight from the pickers, covering the
        ' start day from midnight to the end day at 23:59:59. TglAwal and TglAkhir are only used
        ' for the check above, not in this text.
        rs.Open("select count(*) from tOrder Where tgl_order between #" & Format(DateTimePicker1.Value, "yyyy/MM/dd 00:00:00") & "# and #" & Format(DateTimePicker2.Value, "yyyy/MM/dd 23:59:59") & "# ", cn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
        If rs.Fields(0).Value <> 0 Then
            JumRecord = rs.Fields(0).Value
            rs = New ADODB.Recordset
            ' The same date bounds are repeated in the detail query; the count and row filters
            ' must stay identical, or the count guard and the rows will disagree.
            rs.Open("Select o.id_order, o.no_order, o.tgl_order, o.jam_order, c.nm_customer, c.alamat, u.nm_user, o.total_harga, o.total_bayar, (total_bayar-total_harga) as lebih_kurang, o.status_ambil From tOrder o, customer c, pengguna u Where o.id_customer=c.id_customer and u.id_user=o.id_user and o.tgl_order between #" & Format(DateTimePicker1.Value, "yyyy/MM/dd 00:00:00") & "# and #" & Format(DateTimePicker2.Value, "yyyy/MM/dd 23:59:59") & "# Order By o.id_order asc", cn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
            rs.MoveFirst()

            Do While Not rs.EOF
                With ListView1.Items
                    .Add(rs.Fields(1).Value, 0)
                    If (ListView1.Items.Count - 1) Mod 2 = 1 Then
                        .Item(ListView1.Items.Count - 1).BackColor = Color.Azure
                    Else
                        .Item(ListView1.Items.Count - 1).BackColor = Color.LightCyan
                    End If
                    .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(2).Value)
                    .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(3).Value)
                    .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(4).Value)
                    .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(5).Value)
                    .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(6).Value)
                    .Item(ListView1.Items.Count - 1).SubItems.Add(Format(rs.Fields(7).Value, "###,###,##0"))
                    .Item(ListView1.Items.Count - 1).SubItems.Add(Format(rs.Fields(8).Value, "###,###,##0"))
                    .Item(ListView1.Items.Count - 1).SubItems.Add(Format(rs.Fields(9).Value, "###,###,##0"))
                    .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(10).Value)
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
    ''' ComboBox2 picks the pickup status filter. Index 0 hands off to MenampilkanData, which clears
    ''' the list and loads all orders. Indexes 1 and 2 each run the count-then-rows pattern with an
    ''' exact string match on status_ambil. Any other index, including -1, leaves the list empty.
    ''' </summary>
    Private Sub IsiDataStatus()
        ListView1.Items.Clear()
        JumRecord = 0

        If ComboBox2.SelectedIndex = 0 Then
            Call MenampilkanData()
        ElseIf ComboBox2.SelectedIndex = 1 Then
            Koneksi()
            rs = New ADODB.Recordset
            ' The match is exact equality, so only rows whose status_ambil is exactly 'Sudah
            ' Ambil' are counted and listed.
            rs.Open("select count(*) from tOrder Where status_ambil='Sudah Ambil'", cn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
            If rs.Fields(0).Value <> 0 Then
                JumRecord = rs.Fields(0).Value
                rs = New ADODB.Recordset
                rs.Open("Select o.id_order, o.no_order, o.tgl_order, o.jam_order, c.nm_customer, c.alamat, u.nm_user, o.total_harga, o.total_bayar, (total_bayar-total_harga) as lebih_kurang, o.status_ambil From tOrder o, customer c, pengguna u Where o.id_customer=c.id_customer and u.id_user=o.id_user and o.status_ambil='Sudah Ambil' Order By o.id_order asc", cn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
                rs.MoveFirst()

                Do While Not rs.EOF
                    With ListView1.Items
                        .Add(rs.Fields(1).Value, 0)
                        If (ListView1.Items.Count - 1) Mod 2 = 1 Then
                            .Item(ListView1.Items.Count - 1).BackColor = Color.Azure
                        Else
                            .Item(ListView1.Items.Count - 1).BackColor = Color.LightCyan
                        End If
                        .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(2).Value)
                        .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(3).Value)
                        .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(4).Value)
                        .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(5).Value)
                        .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(6).Value)
                        .Item(ListView1.Items.Count - 1).SubItems.Add(Format(rs.Fields(7).Value, "###,###,##0"))
                        .Item(ListView1.Items.Count - 1).SubItems.Add(Format(rs.Fields(8).Value, "###,###,##0"))
                        .Item(ListView1.Items.Count - 1).SubItems.Add(Format(rs.Fields(9).Value, "###,###,##0"))
                        .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(10).Value)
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


        ElseIf ComboBox2.SelectedIndex = 2 Then
            Koneksi()
            rs = New ADODB.Recordset
            ' The match here is exact equality with the literal 'Belum'; rows are listed only when
            ' status_ambil holds exactly that text.
            rs.Open("select count(*) from tOrder Where status_ambil='Belum'", cn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
            If rs.Fields(0).Value <> 0 Then
                JumRecord = rs.Fields(0).Value
                rs = New ADODB.Recordset
                rs.Open("Select o.id_order, o.no_order, o.tgl_order, o.jam_order, c.nm_customer, c.alamat, u.nm_user, o.total_harga, o.total_bayar, (total_bayar-total_harga) as lebih_kurang, o.status_ambil From tOrder o, customer c, pengguna u Where o.id_customer=c.id_customer and u.id_user=o.id_user and o.status_ambil='Belum' Order By o.id_order asc", cn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
                rs.MoveFirst()

                Do While Not rs.EOF
                    With ListView1.Items
                        .Add(rs.Fields(1).Value, 0)
                        If (ListView1.Items.Count - 1) Mod 2 = 1 Then
                            .Item(ListView1.Items.Count - 1).BackColor = Color.Azure
                        Else
                            .Item(ListView1.Items.Count - 1).BackColor = Color.LightCyan
                        End If
                        .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(2).Value)
                        .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(3).Value)
                        .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(4).Value)
                        .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(5).Value)
                        .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(6).Value)
                        .Item(ListView1.Items.Count - 1).SubItems.Add(Format(rs.Fields(7).Value, "###,###,##0"))
                        .Item(ListView1.Items.Count - 1).SubItems.Add(Format(rs.Fields(8).Value, "###,###,##0"))
                        .Item(ListView1.Items.Count - 1).SubItems.Add(Format(rs.Fields(9).Value, "###,###,##0"))
                        .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(10).Value)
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
    ''' Enables only the inputs the chosen category reads: the text box for 1 and 2, both date
    ''' pickers for 3 and ComboBox2 for 4. Each case resets the pickers to Now, so switching
    ''' category discards any date range chosen earlier.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        Select Case ComboBox1.SelectedIndex
            ' With no category, Button1 is disabled, so a search cannot run without a filter.
            Case -1
                TextBox1.Enabled = False
                Button1.Enabled = False
                TextBox1.Text = ""
                ComboBox2.Enabled = False
                DateTimePicker1.Value = Now
                DateTimePicker2.Value = Now
                DateTimePicker1.Enabled = False
                DateTimePicker2.Enabled = False
            Case 0
                TextBox1.Enabled = False
                Button1.Enabled = True
                TextBox1.Text = ""
                ComboBox2.Enabled = False
                DateTimePicker1.Value = Now
                DateTimePicker2.Value = Now
                DateTimePicker1.Enabled = False
                DateTimePicker2.Enabled = False
            Case 1
                TextBox1.Enabled = True
                Button1.Enabled = True
                ComboBox2.Enabled = False
                DateTimePicker1.Value = Now
                DateTimePicker2.Value = Now
                DateTimePicker1.Enabled = False
                DateTimePicker2.Enabled = False
                TextBox1.Text = ""
                TextBox1.Focus()
            Case 2
                TextBox1.Enabled = True
                Button1.Enabled = True
                ComboBox2.Enabled = False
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
                ComboBox2.Enabled = False
                DateTimePicker1.Value = Now
                DateTimePicker2.Value = Now
                DateTimePicker1.Enabled = True
                DateTimePicker2.Enabled = True
                DateTimePicker1.Focus()
            Case 4
                TextBox1.Text = ""
                TextBox1.Enabled = False
                Button1.Enabled = True
                TextBox1.Text = ""
                ComboBox2.Enabled = True
                DateTimePicker1.Value = Now
                DateTimePicker2.Value = Now
                DateTimePicker1.Enabled = False
                DateTimePicker2.Enabled = False
                ComboBox2.Focus()
        End Select
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Enter (character code 13, equal to Keys.Enter) in the search box runs the same path as
        ' clicking the search button.
        If Asc(e.KeyChar) = Keys.Enter Then
            Button1.PerformClick()
        End If
    End Sub

    Private Sub TextBox1_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles TextBox1.PreviewKeyDown

    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Call PrintDaftarOrder()
    End Sub

    ''' <summary>
    ''' Printing reads the current filter controls, not the last search. If the user changes the
    ''' text, dates or status without searching again, the report can differ from what the list
    ''' shows.
    ''' </summary>
    Private Sub PrintDaftarOrder()
        Select Case ComboBox1.SelectedIndex
            Case -1
                MsgBox("Anda belum memilih kategori pencarian!", vbOKOnly + vbInformation, "Informasi")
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
            Case 4
                Call CetakBerdasarStatus()
        End Select
    End Sub

    ''' <summary>
    ''' Opens a new report viewer as an MDI child of fUtama. No selection formula is set, so the
    ''' report shows whatever its own data source returns. A new report and viewer are created on
    ''' each call, so repeated prints open separate windows.
    ''' </summary>
    Private Sub CetakSemua()
        Dim rptDocument As New CetakDaftarOrder
        Dim frmCetakDataOrder As New fCetakDataOrder

        frmCetakDataOrder.CrvDataOrder.ReportSource = rptDocument
        ' Logon is set on the report after it has been assigned to the viewer and before Show,
        ' which is when the viewer first displays the report.
        rptDocument.SetDatabaseLogon("", "DB_PASSWORD_PLACEHOLDER")
        frmCetakDataOrder.MdiParent = fUtama
        frmCetakDataOrder.Show()
    End Sub

    Private Sub CetakBerdasarNama()
        Dim rptDocument As New CetakDaftarOrder
        Dim frmCetakDataOrder As New fCetakDataOrder

        frmCetakDataOrder.CrvDataOrder.ReportSource = rptDocument
        rptDocument.SetDatabaseLogon("", "DB_PASSWORD_PLACEHOLDER")
        ' The report formula uses * as its wildcard instead of SQL's %, with the name enclosed on
        ' both sides, so it matches any customer name that contains the typed text. Single quotes
        ' are doubled, as in the SQL search.
        frmCetakDataOrder.CrvDataOrder.SelectionFormula = "{qOrder.nm_customer} like '*" & Replace(TextBox1.Text, "'", "''") & "*'"
        frmCetakDataOrder.MdiParent = fUtama
        frmCetakDataOrder.Show()
    End Sub

    Private Sub CetakBerdasarAlamat()
        ' Address printing does not open a report; it only shows this message.
        MsgBox("Maaf, tidak bisa mencetak berdasarkan alamat pelanggan. " & vbCr & "Ini disebabkan karena kertasnya tidak muat. ", vbOKOnly + vbInformation, "Informasi")
    End Sub

    ''' <summary>
    ''' Uses the same reversed-range check as IsiDataPeriode before any report window is created, so
    ''' a bad range opens nothing.
    ''' </summary>
    Private Sub CetakBerdasarPeriode()
        TglAwal = DateTimePicker1.Value.Date
        TglAkhir = DateTimePicker2.Value.Date.Add(New TimeSpan(23, 59, 59))
        If TglAwal > TglAkhir Then
            MsgBox("Tanggal Awal tidak boleh lebih besar dari tanggal akhir!", vbOKOnly + vbInformation, "Informasi")
            DateTimePicker2.Focus()
            Exit Sub
        End If
        Dim rptDocument As New CetakDaftarOrder
        Dim frmCetakDataOrder As New fCetakDataOrder

        frmCetakDataOrder.CrvDataOrder.ReportSource = rptDocument
        rptDocument.SetDatabaseLogon("", "DB_PASSWORD_PLACEHOLDER")
        ' The bounds are inclusive at both ends and match the SQL period search: the start day
        ' from midnight to the end day at 23:59:59, written as hash-delimited date literals in the
        ' report formula.
        frmCetakDataOrder.CrvDataOrder.SelectionFormula = "{qOrder.tgl_order} >= #" & Format(DateTimePicker1.Value, "yyyy/MM/dd 00:00:00") & "# and {qOrder.tgl_order} <= #" & Format(DateTimePicker2.Value, "yyyy/MM/dd 23:59:59") & "#"
        frmCetakDataOrder.MdiParent = fUtama
        frmCetakDataOrder.Show()
    End Sub

    Private Sub CetakBerdasarStatus()
        ' A missing status choice is rejected here, while IsiDataStatus simply leaves the list
        ' empty for the same case.
        If ComboBox2.SelectedIndex = -1 Then
            MsgBox("Anda belum menentukan pilihan cetak!", vbOKOnly + vbInformation, "Informasi")
            ComboBox2.Focus()
            Exit Sub
        End If
        If ComboBox2.SelectedIndex = 0 Then
            ' "Semua" status prints the unfiltered report, the same as printing with category 0.
            Call CetakSemua()
        ElseIf ComboBox2.SelectedIndex = 1 Then
            Dim rptDocument As New CetakDaftarOrder
            Dim frmCetakDataOrder As New fCetakDataOrder

            frmCetakDataOrder.CrvDataOrder.ReportSource = rptDocument
            rptDocument.SetDatabaseLogon("", "DB_PASSWORD_PLACEHOLDER")
            ' Exact match on the status text, the same value the SQL status filter uses for index
            ' 1.
            frmCetakDataOrder.CrvDataOrder.SelectionFormula = "{qOrder.status_ambil} = 'Sudah Ambil'"
            frmCetakDataOrder.MdiParent = fUtama
            frmCetakDataOrder.Show()
        ElseIf ComboBox2.SelectedIndex = 2 Then
            Dim rptDocument As New CetakDaftarOrder
            Dim frmCetakDataOrder As New fCetakDataOrder

            frmCetakDataOrder.CrvDataOrder.ReportSource = rptDocument
            rptDocument.SetDatabaseLogon("", "DB_PASSWORD_PLACEHOLDER")
            ' Exact match on 'Belum', the same literal as the SQL filter for index 2, so the
            ' printed rows and the listed rows use one rule.
            frmCetakDataOrder.CrvDataOrder.SelectionFormula = "{qOrder.status_ambil} = 'Belum'"
            frmCetakDataOrder.MdiParent = fUtama
            frmCetakDataOrder.Show()
        End If
    End Sub

End Class
