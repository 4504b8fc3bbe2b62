Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Customer list form that loads all customers into ListView1, lets the user filter by name or
''' address, and opens a report form for printing the same category.
''' </summary>
Public Class fRptDaftarPelanggan

    Dim JumRecord As Integer ' variabel untuk menyimpan jumlah record
    ''' <summary>
    ''' Holds the LIKE pattern built in Button1_Click, with the keyword wrapped in % wildcards.
    ''' BuatPerintahCari reads it as the parameter value, so it must be set before IsiDataNama or
    ''' IsiDataAlamat runs.
    ''' </summary>
    Dim StrCari As String

    ''' <summary>
    ''' The order matters: the columns must exist before rows are added. CuciForm then selects
    ''' "Semua", and MenampilkanData fills the full list before the form is maximised.
    ''' </summary>
    Private Sub fRptDaftarPelanggan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call BikinKolomListView()
        Call CuciForm()
        Call MenampilkanData()
        Me.WindowState = FormWindowState.Maximized
    End Sub
    Private Sub BikinKolomListView()
        With ListView1.Columns
            .Clear()
            .Add("Nama Pelanggan", 200)
            .Add("Alamat", 300)
            .Add("Kota", 100)
            .Add("Kode Pos", 100)
            .Add("Telepon", 200)
            ' Width 0 keeps the customer ID in every row, as SubItems(5), without showing it.
            .Add("ID Pelanggan", 0)
        End With
    End Sub

    ''' <summary>
    ''' Setting SelectedIndex to 0 raises SelectedIndexChanged, whose "Semua" case already disables
    ''' the text box and enables Button1. The lines after it set the same state again and then empty
    ''' the list.
    ''' </summary>
    Private Sub CuciForm()
        StrCari = ""
        With ComboBox1
            .Items.Clear()
            .Items.Add("Semua")
            .Items.Add("Nama Pelanggan")
            .Items.Add("Alamat Pelanggan")
        End With
        ComboBox1.SelectedIndex = 0
        TextBox1.Text = ""
        TextBox1.Enabled = False
        Button1.Enabled = True
        ListView1.Items.Clear()
        JumRecord = 0
    End Sub

    ''' <summary>
    ''' Runs a count query first and opens the full select only when the count is non-zero, so
    ''' MoveFirst is never called on an empty recordset. Both branches call PutusKoneksi and write
    ''' Label3, which shows 0 on the empty path.
    ''' </summary>
    Private Sub MenampilkanData()
        ListView1.Items.Clear()
        JumRecord = 0
        Call Koneksi()
        rs = New ADODB.Recordset
        rs.Open("Select count(*) From Customer", cn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
        ' JumRecord keeps the count from the first query, but the label reports
        ' ListView1.Items.Count, the rows actually added.
        If rs(0).Value <> 0 Then
            JumRecord = rs(0).Value
            rs = New ADODB.Recordset
            rs.Open("Select * From Customer", cn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
            rs.MoveFirst()
            Do While Not rs.EOF
                With ListView1.Items
                    ' Fields map to columns by position: field 1 becomes the item text (name),
                    ' fields 2 to 5 become the address, city, postal code and phone subitems, and
                    ' field 0 becomes the hidden ID.
                    .Add(rs.Fields(1).Value, 0)
                    ' Uses the zero-based index of the row just added to stripe the list. Even
                    ' indexes get LightCyan and odd ones get Azure, so the second row (index 1) is
                    ' Azure.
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
            Label3.Text = "Jumlah data = " & ListView1.Items.Count & " data."
        Else
            Call PutusKoneksi()
            Label3.Text = "Jumlah data = " & ListView1.Items.Count & " data."
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fixed offsets keep the list, buttons and label tied to the right and bottom edges. For
    ''' example, at a form width of 1000, Button2.Left is 897 and Button3.Left is 813, 84 pixels to
    ''' its left.
    ''' </summary>
    Private Sub fRptDaftarPelanggan_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        GroupBox1.Width = Me.Width - 30
        GroupBox2.Width = Me.Width - 30
        ListView1.Width = Me.Width - 46
        GroupBox2.Height = Me.Height - 183
        ListView1.Height = Me.Height - 207
        Button2.Left = Me.Width - 103
        Button3.Left = Me.Width - 187
        Button2.Top = Me.Height - 69
        Button3.Top = Me.Height - 69
        Label3.Top = Me.Height - 64
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        PrintDaftarPelanggan()
    End Sub
    ''' <summary>
    ''' The printed filter follows the combo category, but its keyword is read from TextBox1 at
    ''' print time, not from the last search run with Button1.
    ''' </summary>
    Private Sub PrintDaftarPelanggan()
        ' SelectedIndex + 1 counts from 0: no selection (-1) gives 0, "Semua" gives 1,
        ' "Nama Pelanggan" gives 2 and "Alamat Pelanggan" gives 3.
        Select Case ComboBox1.SelectedIndex + 1
            Case 0
                MsgBox("Anda belum memilih kategori pencarian!", MsgBoxStyle.Information, "Informasi")
                ComboBox1.Focus()
            Case 1
                Call CetakSemua()
            Case 2
                Call CetakBerdasarNama()
                TextBox1.Focus()
            Case 3
                Call CetakBerdasarAlamat()
                TextBox1.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Each call makes a new report and a new viewer form, so every print opens another child
    ''' window under BraraTia.fUtama. No selection formula is set here, so no filter from this form
    ''' applies.
    ''' </summary>
    Private Sub CetakSemua()
        Dim crp As New CetakDaftarPelanggan
        Dim frm As New fCetakDataPelanggan

        frm.CrvDataPelanggan.ReportSource = crp
        ' The report is attached to the viewer and its logon is set before Show, so the viewer has
        ' both when it first displays.
        crp.SetDatabaseLogon("", "<DB_PASSWORD>")

        With frm
            .MdiParent = BraraTia.fUtama
            .Show()
        End With
    End Sub

    Private Sub CetakBerdasarNama()
        Dim crp As New CetakDaftarPelanggan
        Dim frm As New fCetakDataPelanggan

        frm.CrvDataPelanggan.ReportSource = crp
        crp.SetDatabaseLogon("", "<DB_PASSWORD>")
        ' Single quotes in the keyword are doubled so the text stays inside the formula's quoted
        ' literal. The * wildcards make it a contains-match, so "an" selects any nm_customer with
        ' "an" anywhere in it.
        frm.CrvDataPelanggan.SelectionFormula = "{customer.nm_customer} like '*" & Replace(TextBox1.Text, "'", "''") & "*'"

        With frm
            .MdiParent = BraraTia.fUtama
            .Show()
        End With
    End Sub

    Private Sub CetakBerdasarAlamat()
        Dim crp As New CetakDaftarPelanggan
        Dim frm As New fCetakDataPelanggan

        frm.CrvDataPelanggan.ReportSource = crp
        crp.SetDatabaseLogon("", "<DB_PASSWORD>")
        ' Same contains-match as CetakBerdasarNama, applied to the alamat field.
        frm.CrvDataPelanggan.SelectionFormula = "{customer.alamat} like '*" & Replace(TextBox1.Text, "'", "''") & "*'"

        With frm
            .MdiParent = BraraTia.fUtama
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' The % pattern is built even for "Semua", where it goes unused. An empty keyword gives "%%",
    ''' which matches every non-null value in the searched column.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        StrCari = ""
        StrCari = "%" & TextBox1.Text & "%"
        Select Case ComboBox1.SelectedIndex + 1
            Case 0
                MsgBox("Kategori Pencarian Belum Diisi!", MsgBoxStyle.Information, "Informasi")
                ComboBox1.Focus()
            Case 1
                Call MenampilkanData()
                ComboBox1.Focus()
            Case 2
                Call IsiDataNama()
                TextBox1.Focus()
                ' Selecting the whole keyword after a search lets the user type over it for the
                ' next search.
                TextBox1.SelectionStart = 0
                TextBox1.SelectionLength = Len(TextBox1.Text)
                TextBox1.Focus()
            Case 3
                Call IsiDataAlamat()
                TextBox1.Focus()
                TextBox1.SelectionStart = 0
                TextBox1.SelectionLength = Len(TextBox1.Text)
                TextBox1.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Builds a command with one positional input parameter bound to the ? placeholder in Sql,
    ''' taking its value from StrCari. The size is never below 1; StrCari "%ab%" gives a size of 4.
    ''' Every call returns a new command.
    ''' </summary>
    Private Function BuatPerintahCari(ByVal Sql As String) As ADODB.Command
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = cn
        cmd.CommandText = Sql
        cmd.Parameters.Append(cmd.CreateParameter("cari", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, Math.Max(Len(StrCari), 1), StrCari))
        Return cmd
    End Function

    Private Sub IsiDataNama()
        ListView1.Items.Clear()
        JumRecord = 0
        Call Koneksi()
        rs = New ADODB.Recordset
        ' The command already carries the connection, so the connection argument is left empty.
        ' The count and the row query each get their own command from BuatPerintahCari.
        rs.Open(BuatPerintahCari("select count(*) from customer Where nm_customer like ?"), _
        , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
        ' Same count-then-load pattern as MenampilkanData, so a search with no match clears the
        ' list and shows 0 without opening the row query.
        If rs(0).Value <> 0 Then
            JumRecord = rs(0).Value
            rs = New ADODB.Recordset
            rs.Open(BuatPerintahCari("select * from customer Where nm_customer like ?"), _
            , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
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
    ''' Identical to IsiDataNama except that the LIKE filter is on the alamat column.
    ''' </summary>
    Private Sub IsiDataAlamat()
        ListView1.Items.Clear()
        JumRecord = 0
        Call Koneksi()
        rs = New ADODB.Recordset
        rs.Open(BuatPerintahCari("select count(*) from customer Where alamat like ?"), _
        , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
        If rs(0).Value <> 0 Then
            JumRecord = rs(0).Value
            rs = New ADODB.Recordset
            rs.Open(BuatPerintahCari("select * from customer Where alamat like ?"), _
            , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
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

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Pressing Enter in the keyword box runs the search.
        If Asc(e.KeyChar) = Keys.Enter Then
            Button1.PerformClick()
        End If
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
    End Sub

    Private Sub ComboBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.Click
    End Sub

    ''' <summary>
    ''' Each category decides which inputs are usable and clears the keyword. "Semua" disables the
    ''' text box because it lists everything. The two search categories enable the text box and move
    ''' focus to it. No selection (index -1, case 0) also disables Button1.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        Select Case ComboBox1.SelectedIndex + 1
            Case 0
                TextBox1.Enabled = False
                Button1.Enabled = False
                TextBox1.Text = ""
            Case 1
                TextBox1.Enabled = False
                Button1.Enabled = True
                TextBox1.Text = ""
            Case 2
                TextBox1.Enabled = True
                Button1.Enabled = True
                TextBox1.Text = ""
                TextBox1.Focus()
            Case 3
                TextBox1.Enabled = True
                Button1.Enabled = True
                TextBox1.Text = ""
                TextBox1.Focus()
        End Select
    End Sub
End Class
