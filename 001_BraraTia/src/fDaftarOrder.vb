''' <summary>
''' Lets the user search orders whose status_ambil is 'Belum' and pick one for fAmbil. Showing the
''' form clears the search and runs Button2, and Enter in the box runs it again. A double-click or
''' Enter on a row runs PilihOrder, which copies the row into fAmbil and closes. Column positions
''' matter, because PilihOrder reads the number, name, total and id by SubItems index.
''' </summary>
Public Class fDaftarOrder

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub fDaftarOrder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With ListView1.Columns
            .Clear()
            .Add("Nomer Order", 110)
            .Add("Tanggal Order", 90)
            .Add("Nama Pelanggan", 150)
            .Add("Total Tagihan", 100, HorizontalAlignment.Right)
            ' Zero width hides the id, which picking passes to fAmbil from SubItems(4).
            .Add("Id Order", 0)
        End With
    End Sub

    ''' <summary>Each time it opens, the search box is emptied and every order not yet picked up is listed.</summary>
    Private Sub fDaftarOrder_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Not Visible Then Exit Sub
        TextBox1.Text = ""
        Button2.PerformClick()
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Enter arrives as character 13, the same value as Keys.Enter.
        If Asc(e.KeyChar) = Keys.Enter Then Button2.PerformClick()
    End Sub

    ''' <summary>Lists the orders still 'Belum' whose number or customer name holds the search text.</summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The text is wrapped for LIKE, so "ORD" becomes "%ORD%" and matches anywhere in the
        ' value; an empty box gives "%%", which lists every open order.
        Dim cari As String = "%" & TextBox1.Text & "%"
        ListView1.Items.Clear()
        Call Koneksi()
        rs = New ADODB.Recordset
        ' The same pattern fills both ? marks, so a match on either the order number or the
        ' customer name is enough.
        rs.Open(Perintah("Select o.id_order, o.no_order, o.tgl_order, c.nm_customer, o.total_harga From tOrder o, customer c Where o.id_customer=c.id_customer and o.status_ambil='Belum' and (o.no_order like ? or c.nm_customer like ?) Order By o.id_order asc", cari, cari), , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        Do While Not rs.EOF
            With ListView1.Items
                .Add(rs.Fields(1).Value, 0)
                ' Rows alternate colours: the first row (index 0) gets LightCyan and the second
                ' gets Azure.
                If (ListView1.Items.Count - 1) Mod 2 = 1 Then
                    .Item(ListView1.Items.Count - 1).BackColor = Color.Azure
                Else
                    .Item(ListView1.Items.Count - 1).BackColor = Color.LightCyan
                End If
                .Item(ListView1.Items.Count - 1).SubItems.Add(Format(rs.Fields(2).Value, "dd/MM/yyyy"))
                .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(3).Value)
                ' The total is shown grouped, e.g. 150000 as "150,000" where the culture groups
                ' with commas.
                .Item(ListView1.Items.Count - 1).SubItems.Add(Format(rs.Fields(4).Value, "###,###,##0"))
                .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(0).Value)
            End With
            rs.MoveNext()
        Loop
        Call PutusKoneksi()
    End Sub

    ''' <summary>Fills fAmbil with the focused order, which then reads its customer and services.</summary>
    Private Sub PilihOrder()
        ' With no rows there is no focused item to read.
        If ListView1.Items.Count = 0 Then Exit Sub
        With fAmbil
            .TextBox1.Text = ListView1.FocusedItem.SubItems(0).Text
            .TextBox9.Text = ListView1.FocusedItem.SubItems(2).Text
            .idOrder = ListView1.FocusedItem.SubItems(4).Text
            ' CDbl turns the grouped text back into a number, "150,000" giving 150000, for
            ' fAmbil's total and TextBox3; Label11 keeps the grouped text.
            .total = CDbl(ListView1.FocusedItem.SubItems(3).Text)
            .TextBox3.Text = .total
            .Label11.Text = "Rp. " & ListView1.FocusedItem.SubItems(3).Text & ",-"
        End With
        Me.Close()
    End Sub

    Private Sub ListView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        Call PilihOrder()
    End Sub

    Private Sub ListView1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListView1.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then Call PilihOrder()
    End Sub
End Class
