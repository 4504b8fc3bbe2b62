''' <summary>
''' Maintains the customer table through a list and five text boxes. IsiDaftar reloads the list and
''' clears the boxes, a click copies a row into the boxes, and the buttons add, change or delete a
''' row before reloading. Ubah and Hapus rely on BukaTerpilih leaving the connection open with rs on
''' the chosen row. IsiField writes fields 1 to 5 in box order and saves.
''' </summary>
Public Class fKustomer
    ''' <summary>
    ''' This is zero until a row is clicked, and every reload sets it back to zero.
    ''' </summary>
    Private idCustomer As Integer

    Private Sub fKustomer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With ListView1.Columns
            .Clear()
            .Add("Nama Pelanggan", 150)
            .Add("Alamat", 250)
            .Add("Kota", 100)
            .Add("Kode Pos", 100)
            .Add("Telepon", 100)
            ' Zero width hides the id, which a click on the row reads back from SubItems(5).
            .Add("Id Customer", 0)
        End With
        Call IsiDaftar()
    End Sub

    Private Sub IsiDaftar()
        ListView1.Items.Clear()
        idCustomer = 0
        ' The array literal lets one loop empty all five boxes.
        For Each t As TextBox In {TextBox1, TextBox2, TextBox3, TextBox4, TextBox5}
            t.Text = ""
        Next
        Call Koneksi()
        rs = New ADODB.Recordset
        rs.Open("Select * From customer Order By id_customer asc", cn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        Do While Not rs.EOF
            With ListView1.Items
                .Add(rs.Fields(1).Value, 0)
                If (ListView1.Items.Count - 1) Mod 2 = 1 Then
                    .Item(ListView1.Items.Count - 1).BackColor = Color.Azure
                Else
                    .Item(ListView1.Items.Count - 1).BackColor = Color.LightCyan
                End If
                ' Fields 2 to 5 fill SubItems 1 to 4, so list positions follow the table's
                ' columns, and the id is pushed last into SubItems 5.
                For i As Integer = 2 To 5
                    .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(i).Value)
                Next
                .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(0).Value)
            End With
            rs.MoveNext()
        Loop
        Call PutusKoneksi()
    End Sub

    Private Sub ListView1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.Click
        ' SubItems 0 to 4 go back into TextBox1 to TextBox5, in the same order that IsiField
        ' writes them to fields 1 to 5.
        idCustomer = ListView1.FocusedItem.SubItems(5).Text
        TextBox1.Text = ListView1.FocusedItem.SubItems(0).Text
        TextBox2.Text = ListView1.FocusedItem.SubItems(1).Text
        TextBox3.Text = ListView1.FocusedItem.SubItems(2).Text
        TextBox4.Text = ListView1.FocusedItem.SubItems(3).Text
        TextBox5.Text = ListView1.FocusedItem.SubItems(4).Text
    End Sub

    Private Function Terisi() As Boolean
        ' Only the name is required; the other four boxes may stay empty.
        If Trim(TextBox1.Text) <> "" Then Return True
        MsgBox("Nama Pelanggan tidak boleh kosong!", MsgBoxStyle.Exclamation, "Perhatian!")
        TextBox1.Focus()
        Return False
    End Function

    ''' <summary>Ubah and Hapus work on the row clicked last, opened by its id.</summary>
    Private Function BukaTerpilih() As Boolean
        If idCustomer = 0 Then MsgBox("Pilih dulu datanya pada daftar!", MsgBoxStyle.Information, "Informasi") : Return False
        Call Koneksi()
        rs = New ADODB.Recordset
        ' The connection is left open with rs on the chosen row, for the caller to update or
        ' delete and then close.
        rs.Open(Perintah("Select * From customer Where id_customer=?", idCustomer), , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        Return True
    End Function

    Private Sub IsiField()
        rs.Fields(1).Value = Trim(TextBox1.Text)
        rs.Fields(2).Value = TextBox2.Text
        rs.Fields(3).Value = TextBox3.Text
        rs.Fields(4).Value = TextBox4.Text
        rs.Fields(5).Value = TextBox5.Text
        ' Update saves whichever row rs holds: the one added by AddNew or the one opened by
        ' BukaTerpilih.
        rs.Update()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Not Terisi() Then Exit Sub
        Call Koneksi()
        rs = New ADODB.Recordset
        ' The whole table is opened as an updatable recordset only to append a row to it.
        rs.Open("Select * From customer", cn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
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
        ' The chosen customer is deleted without asking for confirmation.
        rs.Delete()
        Call PutusKoneksi()
        Call IsiDaftar()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Close()
    End Sub
End Class
