''' <summary>
''' Lists, adds, changes and deletes the names of one table; fSatuan inherits it for satuan.
''' </summary>
Public Class fKategori
    ''' <summary>
    ''' These are Protected so a derived form can point the same code at another table. Tabel names
    ''' the table and, with "id_" in front, its key column; Judul labels the column header and the
    ''' messages.
    ''' </summary>
    Protected Tabel As String = "kategori", Judul As String = "Kategori"
    ''' <summary>
    ''' Zero means no row is chosen; IsiDaftar resets it after every change, so a new click is
    ''' needed before the next edit.
    ''' </summary>
    Private idTerpilih As Integer

    Private Sub fKategori_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With ListView1.Columns
            .Clear()
            .Add("Nama " & Judul, 300)
            ' Zero width hides the id, which a click on the row reads back from SubItems(1).
            .Add("Id " & Judul, 0)
        End With
        Call IsiDaftar()
    End Sub

    Private Sub IsiDaftar()
        ListView1.Items.Clear()
        idTerpilih = 0
        TextBox1.Text = ""
        Call Koneksi()
        rs = New ADODB.Recordset
        ' With Tabel "kategori" this reads "Select * From kategori Order By id_kategori asc";
        ' field 0 is taken as the id and field 1 as the name.
        rs.Open("Select * From " & Tabel & " Order By id_" & Tabel & " asc", cn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        Do While Not rs.EOF
            With ListView1.Items
                .Add(rs.Fields(1).Value, 0)
                If (ListView1.Items.Count - 1) Mod 2 = 1 Then
                    .Item(ListView1.Items.Count - 1).BackColor = Color.Azure
                Else
                    .Item(ListView1.Items.Count - 1).BackColor = Color.LightCyan
                End If
                .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(0).Value)
            End With
            rs.MoveNext()
        Loop
        Call PutusKoneksi()
    End Sub

    Private Sub ListView1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.Click
        ' The hidden id text is converted to Integer on assignment.
        idTerpilih = ListView1.FocusedItem.SubItems(1).Text
        TextBox1.Text = ListView1.FocusedItem.SubItems(0).Text
    End Sub

    Private Function Terisi() As Boolean
        If Trim(TextBox1.Text) <> "" Then Return True
        MsgBox("Nama " & Judul & " tidak boleh kosong!", MsgBoxStyle.Exclamation, "Perhatian!")
        TextBox1.Focus()
        Return False
    End Function

    ''' <summary>Ubah and Hapus work on the row clicked last, opened by its id.</summary>
    Private Function BukaTerpilih() As Boolean
        If idTerpilih = 0 Then MsgBox("Pilih dulu datanya pada daftar!", MsgBoxStyle.Information, "Informasi") : Return False
        Call Koneksi()
        rs = New ADODB.Recordset
        ' On success the connection stays open and rs sits on the chosen row; the caller edits or
        ' deletes it and must then call PutusKoneksi.
        rs.Open(Perintah("Select * From " & Tabel & " Where id_" & Tabel & "=?", idTerpilih), , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        Return True
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Not Terisi() Then Exit Sub
        Call Koneksi()
        rs = New ADODB.Recordset
        ' An updatable recordset over the whole table is opened only so AddNew can append a row;
        ' field 0 is not set here.
        rs.Open("Select * From " & Tabel, cn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        rs.AddNew()
        rs.Fields(1).Value = Trim(TextBox1.Text)
        rs.Update()
        Call PutusKoneksi()
        ' Reloading the list also clears the box and the chosen id.
        Call IsiDaftar()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' OrElse stops at an empty name, so the row is opened only when there is text to write.
        If Not Terisi() OrElse Not BukaTerpilih() Then Exit Sub
        rs.Fields(1).Value = Trim(TextBox1.Text)
        rs.Update()
        Call PutusKoneksi()
        Call IsiDaftar()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If Not BukaTerpilih() Then Exit Sub
        ' Delete on the open row removes it from the table; no confirmation is asked.
        rs.Delete()
        Call PutusKoneksi()
        Call IsiDaftar()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Close()
    End Sub
End Class
