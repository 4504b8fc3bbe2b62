''' <summary>
''' Maintains the layanan table, whose rows refer to a kategori and a satuan by id. Load builds the
''' columns and fills both combo boxes from their tables, each with a parallel id list. It then
''' lists the services joined to their kategori and satuan names. A click copies a row back into the
''' boxes and combos. Tambah, Ubah and Hapus write through IsiField or Delete and then reload,
''' turning the chosen combo positions back into ids.
''' </summary>
Public Class fLayanan
    ''' <summary>
    ''' This is zero until a row is clicked, and every reload resets it.
    ''' </summary>
    Private idLayanan As Integer
    ' The ids behind the items of ComboBox1 (kategori) and ComboBox2 (satuan), in the same order.
    Private ReadOnly idKategori As New List(Of Integer), idSatuan As New List(Of Integer)

    Private Sub fLayanan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With ListView1.Columns
            .Clear()
            .Add("Nama Layanan", 200)
            .Add("Keterangan", 250)
            .Add("Kategori", 100)
            .Add("Satuan", 100)
            .Add("Harga", 100, HorizontalAlignment.Right)
            ' Zero width hides the id, which a click on the row reads back from SubItems(5).
            .Add("Id Layanan", 0)
        End With
        Call IsiPilihan(ComboBox1, idKategori, "Select * From kategori Order By nm_kategori asc")
        Call IsiPilihan(ComboBox2, idSatuan, "Select * From satuan Order By nm_satuan asc")
        Call IsiDaftar()
    End Sub

    ''' <summary>
    ''' Names go into the combo and ids into the list in the same pass, so index n of one matches
    ''' index n of the other. For example, if the sorted names are "A" (id 3) and then "B" (id 1),
    ''' index 1 maps to id 1.
    ''' </summary>
    Private Sub IsiPilihan(ByVal Combo As ComboBox, ByVal Id As List(Of Integer), ByVal Sql As String)
        Combo.Items.Clear()
        ' Both are cleared together so they stay the same length.
        Id.Clear()
        Call Koneksi()
        rs = New ADODB.Recordset
        rs.Open(Sql, cn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        Do While Not rs.EOF
            Id.Add(rs.Fields(0).Value)
            Combo.Items.Add(rs.Fields(1).Value)
            rs.MoveNext()
        Loop
        Call PutusKoneksi()
    End Sub

    Private Sub IsiDaftar()
        ListView1.Items.Clear()
        idLayanan = 0
        TextBox1.Text = ""
        TextBox2.Text = ""
        TextBox3.Text = ""
        ComboBox1.SelectedIndex = -1
        ComboBox2.SelectedIndex = -1
        Call Koneksi()
        rs = New ADODB.Recordset
        ' The joins in the Where clause list a service only when both its kategori row and its
        ' satuan row exist.
        rs.Open("select l.id_layanan, l.nm_layanan, l.keterangan, k.nm_kategori, s.nm_satuan, l.harga_jual from layanan l,kategori k, satuan s where l.id_kategori=k.id_kategori and l.id_satuan=s.id_satuan order by l.id_layanan", cn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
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
                ' The price is shown grouped, e.g. 25000 as "25,000" where commas group digits.
                .Item(ListView1.Items.Count - 1).SubItems.Add(Format(rs.Fields(5).Value, "###,###,##0"))
                .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(0).Value)
            End With
            rs.MoveNext()
        Loop
        Call PutusKoneksi()
    End Sub

    Private Sub ListView1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.Click
        idLayanan = ListView1.FocusedItem.SubItems(5).Text
        TextBox1.Text = ListView1.FocusedItem.SubItems(0).Text
        TextBox2.Text = ListView1.FocusedItem.SubItems(1).Text
        ' The combos are selected by name; the matching index is what IsiField turns back into an
        ' id.
        ComboBox1.SelectedItem = ListView1.FocusedItem.SubItems(2).Text
        ComboBox2.SelectedItem = ListView1.FocusedItem.SubItems(3).Text
        ' CDbl removes the grouping, so "25,000" goes back into the box as 25000, which the user
        ' could not type with the digit-only filter.
        TextBox3.Text = CDbl(ListView1.FocusedItem.SubItems(4).Text)
    End Sub

    Private Function Terisi() As Boolean
        If Trim(TextBox1.Text) = "" Then
            MsgBox("Nama Layanan tidak boleh kosong!", MsgBoxStyle.Exclamation, "Perhatian!")
            TextBox1.Focus()
            Return False
        End If
        ' An index of -1 means nothing is chosen, and IsiField could not map it to an id.
        If ComboBox1.SelectedIndex = -1 OrElse ComboBox2.SelectedIndex = -1 Then
            MsgBox("Kategori dan Satuan harus dipilih!", MsgBoxStyle.Exclamation, "Perhatian!")
            Return False
        End If
        Return True
    End Function

    ''' <summary>Ubah and Hapus work on the row clicked last, opened by its id.</summary>
    Private Function BukaTerpilih() As Boolean
        If idLayanan = 0 Then MsgBox("Pilih dulu datanya pada daftar!", MsgBoxStyle.Information, "Informasi") : Return False
        Call Koneksi()
        rs = New ADODB.Recordset
        ' The connection stays open with rs on the chosen row, for the caller to write or delete
        ' and then close.
        rs.Open(Perintah("Select * From layanan Where id_layanan=?", idLayanan), , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        Return True
    End Function

    Private Sub IsiField()
        rs.Fields(1).Value = Trim(TextBox1.Text)
        rs.Fields(2).Value = TextBox2.Text
        ' Position n stores idKategori(n), the id that was read together with that name.
        rs.Fields(3).Value = idKategori(ComboBox1.SelectedIndex)
        rs.Fields(4).Value = idSatuan(ComboBox2.SelectedIndex)
        ' Val reads an empty box as 0.
        rs.Fields(5).Value = Val(TextBox3.Text)
        rs.Update()
    End Sub

    Private Sub TextBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox3.KeyPress
        ' Only digits and Backspace get through, so the price is a plain number.
        If Not Char.IsDigit(e.KeyChar) AndAlso e.KeyChar <> ChrW(Keys.Back) Then e.Handled = True
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Not Terisi() Then Exit Sub
        Call Koneksi()
        rs = New ADODB.Recordset
        ' The whole table is opened only so AddNew can append the new row.
        rs.Open("Select * From layanan", cn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        rs.AddNew()
        Call IsiField()
        Call PutusKoneksi()
        Call IsiDaftar()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If Not Terisi() OrElse Not BukaTerpilih() Then Exit Sub
        Call IsiField()
        Call PutusKoneksi()
        Call IsiDaftar()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If Not BukaTerpilih() Then Exit Sub
        ' Deletes the chosen service without asking for confirmation.
        rs.Delete()
        Call PutusKoneksi()
        Call IsiDaftar()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Close()
    End Sub
End Class
