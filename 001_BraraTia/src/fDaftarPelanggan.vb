''' <summary>
''' A customer picker form. On load it clears itself, builds six list columns and fills the list
''' with every customer. The search button refills the list with customers whose name contains the
''' typed text. Both fills open the shared connection through Koneksi, read rows into the shared rs
''' recordset, and close the connection through PutusKoneksi. Double-clicking a row, or pressing
''' Enter on it, passes that row's hidden id and its name to fOrder and closes this form.
''' </summary>
Public Class fDaftarPelanggan

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub KosongkanForm()

        TextBox1.Text = ""
        ListView1.Items.Clear()

    End Sub

    Private Sub IsiJudulLV()

        With ListView1.Columns

            .Clear()

            .Add("Nama Pelanggan", 150)
            .Add("Alamat", 200)
            .Add("Kota", 100)
            .Add("Kode Pos", 150)
            .Add("Telepon", 100)
            ' The zero-width column keeps id_customer in each row as SubItems(5) without showing
            ' it, and the pick handlers read it from there.
            .Add("Id Customer", 0)

        End With

    End Sub

    Private Sub TampilkanDataPelanggan()

        Call Koneksi()
        rs = New ADODB.Recordset
        ' Counting first means the second query and its MoveFirst run only when at least one
        ' customer row exists.
        rs.Open("Select count(*) From customer", cn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

        If rs.Fields(0).Value <> 0 Then

            rs = New ADODB.Recordset
            ' Fields are read by position, so this select order fixes the mapping: field 1 (the
            ' name) becomes the item text, fields 2 to 5 fill the address, city, postal code and
            ' phone columns, and field 0 (the id) goes last into the hidden column.
            rs.Open("Select c.id_customer, c.nm_customer, c.alamat, " & _
                    "c.kota, c.kode_pos, c.telepon " & _
                    "From customer c " & _
                    "Order By c.id_customer asc", cn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
            rs.MoveFirst()
            Do While rs.EOF = False

                With ListView1.Items

                    .Add(rs.Fields(1).Value, 0)

                    ' Count - 1 is the index of the row just added, so index 0 gets LightCyan, 1
                    ' gets Azure, 2 gets LightCyan, and so on, striping the rows.
                    If (ListView1.Items.Count - 1) Mod 2 = 1 Then

                        .Item(ListView1.Items.Count - 1).BackColor = Color.Azure

                    Else

                        .Item(ListView1.Items.Count - 1).BackColor = Color.LightCyan

                    End If

                    .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(2).Value)
                    .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(3).Value)
                    .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(4).Value)
                    .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(5).Value)
                    .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(0).Value)

                End With

                rs.MoveNext()

            Loop
            Call PutusKoneksi()

        Else

            ' The connection is closed on the empty-table path as well as after the loop.
            Call PutusKoneksi()
            Exit Sub

        End If

    End Sub

    Private Sub fDaftarPelanggan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Columns are cleared and rebuilt before any rows are added, so the subitems line up with
        ' the new headers.
        Call KosongkanForm()
        Call IsiJudulLV()
        Call TampilkanDataPelanggan()

    End Sub

    Private Sub ListView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick

        ' An empty list returns here, before FocusedItem is read.
        If ListView1.Items.Count = 0 Then
            Exit Sub
        End If

        With fOrder
            ' SubItems(5) is the hidden id column and SubItems(0) is the item text, the customer
            ' name. fOrder receives both before this form closes.
            .idCustomer = ListView1.FocusedItem.SubItems(5).Text
            .TextBox9.Text = ListView1.FocusedItem.SubItems(0).Text
        End With
        Me.Close()

    End Sub

    Private Sub ListView1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListView1.KeyPress

        ' Keys.Enter has the value 13, the carriage return code, so comparing Asc of the typed
        ' character with it detects the Enter key.
        If Asc(e.KeyChar) = Keys.Enter Then

            If ListView1.Items.Count = 0 Then
                Exit Sub
            End If

            With fOrder
                .idCustomer = ListView1.FocusedItem.SubItems(5).Text
                .TextBox9.Text = ListView1.FocusedItem.SubItems(0).Text
            End With
            Me.Close()

        End If

    End Sub

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged

    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress

        If Asc(e.KeyChar) = Keys.Enter Then
            ' Pressing Enter in the search box runs the same search as clicking Button2.
            Button2.PerformClick()
        End If

    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Function BuatPerintahCari(ByVal sql As String, ByVal cari As String) As ADODB.Command

        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = cn
        cmd.CommandText = sql
        ' The search text is bound to the ? placeholder as a Unicode input parameter sized to its
        ' length, instead of being joined into the SQL string.
        cmd.Parameters.Append(cmd.CreateParameter("cari", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Len(cari), cari))
        Return cmd

    End Function

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        On Error GoTo pesan

        ListView1.Items.Clear()

        Dim cari As String
        ' The % wildcards on both sides make LIKE match the text anywhere in the name. An empty
        ' box gives "%%", which matches every non-null name.
        cari = "%" & TextBox1.Text & "%"

        Call Koneksi()
        rs = New ADODB.Recordset
        ' The command already carries its connection, so the connection argument of Open is left
        ' empty.
        rs.Open(BuatPerintahCari("Select Count(*) From Customer Where nm_customer like ?", cari), , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

        If rs.Fields(0).Value <> 0 Then

            rs = New ADODB.Recordset
            ' Select * is read by the same field positions as the explicit column list in
            ' TampilkanDataPelanggan, so the table's column order decides what lands in each list
            ' column.
            rs.Open(BuatPerintahCari("Select * from customer where nm_customer like ? Order By id_customer asc", cari), , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
            rs.MoveFirst()
            Do While rs.EOF = False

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
                    .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(0).Value)

                End With

                rs.MoveNext()

            Loop
            Call PutusKoneksi()

        Else

            Call PutusKoneksi()
            Exit Sub

        End If

        ' This stops the success path from falling through into the error handler below.
        Exit Sub

pesan:
        ' The connection is closed first. Three known error numbers get specific messages, and the
        ' two about input move focus back to the search box. Any other error shows its number and
        ' description.
        Call PutusKoneksi()
        Select Case Err.Number
            Case -2147467259
                MsgBox("Database tidak ada!")
            Case -2147217887
                MsgBox("Jangan memasukkan karakter aneh!")
                TextBox1.Focus()
            Case -2147217900
                MsgBox("Mohon tidak memasukkan karakter tanda petik satu (') !")
                TextBox1.Focus()
            Case Else
                MsgBox("Nomor Error : " & Err.Number & vbCr & _
                       "Deskripsi Error : " & Err.Description)
        End Select
    End Sub

End Class
