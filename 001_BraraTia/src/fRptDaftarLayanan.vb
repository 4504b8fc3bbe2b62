''' <summary>
''' Lists service records (layanan, joined to their kategori and satuan) in ListView1, lets the user
''' filter them by name, and opens a printable report of the same data. On load the columns are
''' built, the form is reset and every joined row is loaded; Button1 or Enter in TextBox1 reruns the
''' query with a name pattern kept in StrCari. Koneksi is called before each query and PutusKoneksi
''' after it, and the recordset is the shared rs, so each fill must finish before the next query
''' starts. Button3 opens a report form as an MDI child of fUtama, either unfiltered or filtered by
''' the text box.
''' </summary>
Public Class fRptDaftarLayanan
    ''' <summary>
    ''' Search pattern built by Button1_Click and read by BukaDataNama; CuciForm resets it to an
    ''' empty string.
    ''' </summary>
    Private StrCari As String
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
    Private Sub fRptDaftarLayanan_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub
    ''' <summary>
    ''' Order matters: the columns must exist before rows are added, and CuciForm clears the list
    ''' before MenampilkanData fills it.
    ''' </summary>
    Private Sub fRptDaftarLayanan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call BikinKolomListView()
        Call CuciForm()
        Call MenampilkanData()
        Me.WindowState = FormWindowState.Maximized
    End Sub
    ''' <summary>
    ''' The column order matches the order of the SubItems.Add calls in both fill loops; the id
    ''' comes last even though it is field 0 of the query.
    ''' </summary>
    Private Sub BikinKolomListView()
        With ListView1.Columns
            .Clear()
            .Add("Nama Layanan", 200)
            .Add("Keterangan", 300)
            .Add("Kategori", 200)
            .Add("Satuan", 100)
            .Add("Harga", 100, HorizontalAlignment.Right)
            ' Width 0 hides the column, but each row still carries its id here.
            .Add("Id Layanan", 0)

        End With
    End Sub
    Private Sub CuciForm()
        With ComboBox1
            .Items.Clear()
            .Items.Add("Semua")
            .Items.Add("Nama Layanan")
        End With
        StrCari = ""
        ' Setting index 0 also fires ComboBox1_SelectedIndexChanged, which disables and clears
        ' TextBox1 again.
        ComboBox1.SelectedIndex = 0
        TextBox1.Text = ""
        TextBox1.Enabled = False
        ListView1.Items.Clear()
        Label3.Text = "Jumlah record = 0"
    End Sub
    Private Sub MenampilkanData()
        Call Koneksi()

        rs = New ADODB.Recordset
        ' The count is taken on layanan alone and only chooses the branch; the join below returns
        ' only rows whose kategori and satuan ids both match.
        rs.Open("Select count(*) From layanan", cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If rs.Fields(0).Value <> 0 Then
            rs = New ADODB.Recordset
            ' Fields come back as 0 id, 1 name, 2 keterangan, 3 kategori, 4 satuan, 5 harga_jual.
            rs.Open("select l.id_layanan, l.nm_layanan, l.keterangan, k.nm_kategori, s.nm_satuan, l.harga_jual from layanan l,kategori k, satuan s where l.id_kategori=k.id_kategori and l.id_satuan=s.id_satuan order by l.id_layanan", cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rs.MoveFirst()
            Do While Not rs.EOF
                With ListView1.Items
                    ' The new item is always last, so Count - 1 is its index in the lines below.
                    .Add(rs.Fields(1).Value, 0)

                    ' Zero-based parity alternates the colours: the first row (index 0) is
                    ' LightCyan, the second (index 1) Azure, and so on.
                    If (ListView1.Items.Count - 1) Mod 2 = 1 Then
                        .Item(ListView1.Items.Count - 1).BackColor = Color.Azure
                    Else
                        .Item(ListView1.Items.Count - 1).BackColor = Color.LightCyan
                    End If
                    .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(2).Value)
                    .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(3).Value)
                    .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(4).Value)
                    ' The pattern groups thousands and keeps at least one digit: 1500000 shows as
                    ' 1,500,000 and 0 shows as 0. The group separator follows the current culture.
                    .Item(ListView1.Items.Count - 1).SubItems.Add(Format(rs.Fields(5).Value, "###,###,##0"))
                    .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(0).Value)

                End With
                rs.MoveNext()
            Loop
            Call PutusKoneksi()
            ' Highlights the first row so the list opens with a selection.
            ListView1.Items.Item(0).Selected = True
            Label3.Text = "Jumlah data = " & ListView1.Items.Count & " data."
        Else
            Call PutusKoneksi()
            Label3.Text = "Jumlah data = " & ListView1.Items.Count & " data."
        End If
    End Sub
    ''' <summary>
    ''' Fixed offsets keep the controls tied to the form's edges. At width 1000 the group boxes
    ''' become 971 wide, the list 955, Button2 sits at left 896 and Button3 at 812.
    ''' </summary>
    Private Sub fRptDaftarLayanan_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        GroupBox1.Width = Me.Width - 29
        GroupBox2.Width = Me.Width - 29
        ListView1.Width = Me.Width - 45

        GroupBox2.Height = Me.Height - 181
        ListView1.Height = Me.Height - 205

        Button2.Top = Me.Height - 68
        Button3.Top = Me.Height - 68
        Label3.Top = Me.Height - 60

        Button2.Left = Me.Width - 104
        Button3.Left = Me.Width - 188
    End Sub
    ''' <summary>
    ''' Only "Nama Layanan" (index 1) takes typed text; -1 and "Semua" leave the box empty and
    ''' disabled.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        Select Case ComboBox1.SelectedIndex
            Case -1
                TextBox1.Enabled = False
                TextBox1.Text = ""
            Case 0
                TextBox1.Enabled = False
                TextBox1.Text = ""
            Case 1
                TextBox1.Enabled = True
                TextBox1.Text = ""
                TextBox1.Focus()
        End Select
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Percent signs on both sides match the text anywhere in the name. With "Semua" the box is
        ' empty, so the pattern is "%%" and the query returns every non-null name.
        StrCari = "%" & TextBox1.Text & "%"
        Select Case ComboBox1.SelectedIndex
            Case -1
                MsgBox("Kategori Pencarian Belum Diisi!", MsgBoxStyle.Information, "Informasi")
                ComboBox1.Focus()
            Case Else
                Call IsiDataNama()
                TextBox1.Focus()
                TextBox1.SelectAll()
        End Select
    End Sub
    ''' <summary>
    ''' The name is bound as a parameter value to the single ? placeholder, not spliced into the SQL
    ''' text. The result is left in the shared rs for the caller.
    ''' </summary>
    Private Sub BukaDataNama()
        Dim Cmd As New ADODB.Command
        Cmd.ActiveConnection = cn
        Cmd.CommandText = "select l.id_layanan, l.nm_layanan, l.keterangan, k.nm_kategori, s.nm_satuan, l.harga_jual from layanan l,kategori k, satuan s where l.id_kategori=k.id_kategori and l.id_satuan=s.id_satuan and l.nm_layanan like ? order by l.id_layanan"
        ' StrCari is always at least "%%" after a search, so the size is its length ("cuci" gives
        ' "%cuci%", size 6). The Max keeps the size at one or more if StrCari is ever empty.
        Cmd.Parameters.Append(Cmd.CreateParameter("nm_layanan", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(Len(StrCari), 1), StrCari))
        rs = New ADODB.Recordset
        rs.Open(Cmd, , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
    End Sub
    ''' <summary>
    ''' Fills the list the same way as MenampilkanData, but from the name-filtered query, and labels
    ''' the total in records.
    ''' </summary>
    Private Sub IsiDataNama()
        ListView1.Items.Clear()
        Call Koneksi()
        Call BukaDataNama()
        ' AndAlso stops Fields from being read when the query returned no rows. In that case the
        ' else branch reports 0.
        If Not rs.EOF AndAlso rs.Fields(0).Value <> 0 Then
            Call BukaDataNama()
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
                    .Item(ListView1.Items.Count - 1).SubItems.Add(Format(rs.Fields(5).Value, "###,###,##0"))
                    .Item(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(0).Value)

                End With
                rs.MoveNext()
            Loop
            Label3.Text = "Jumlah record = " & ListView1.Items.Count & " record."
            Call PutusKoneksi()
        Else
            Label3.Text = "Jumlah record = " & ListView1.Items.Count & " record."
            Call PutusKoneksi()
        End If
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' The Enter key character has code 13, the same value as Keys.Enter, so pressing Enter
        ' runs the search as if Button1 were clicked.
        If Asc(e.KeyChar) = Keys.Enter Then
            Button1.PerformClick()
        End If
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Call PrintDaftarLayanan()
    End Sub
    ''' <summary>
    ''' The print choice follows the combo box: "Semua" prints everything, and "Nama Layanan" prints
    ''' rows filtered by the text box.
    ''' </summary>
    Private Sub PrintDaftarLayanan()
        Select Case ComboBox1.SelectedIndex
            Case -1
                MsgBox("Anda belum memilih kategori pencarian!", MsgBoxStyle.Information, "Informasi")
                ComboBox1.Focus()
            Case 0
                Call CetakSemua()
                Button3.Focus()
            Case 1
                Call CetakBerdasarNama()
                TextBox1.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' The report is attached to the viewer with no selection formula, so it prints every record
    ''' the report's own query returns.
    ''' </summary>
    Private Sub CetakSemua()
        Dim ReportLayanan As New CetakDaftarLayanan
        Dim frmCetakDataLayanan As New fCetakDataLayanan
        frmCetakDataLayanan.CrDaftarLayanan.ReportSource = ReportLayanan
        ReportLayanan.SetDatabaseLogon("", "DB_PASSWORD")
        ' Making it an MDI child of fUtama opens the viewer inside the main window rather than as
        ' a separate window.
        frmCetakDataLayanan.MdiParent = fUtama
        frmCetakDataLayanan.Show()
    End Sub
    ''' <summary>
    ''' Builds the report the same way as CetakSemua, then narrows it with a Crystal selection
    ''' formula on nm_layanan.
    ''' </summary>
    Private Sub CetakBerdasarNama()
        Dim ReportLayanan As New CetakDaftarLayanan
        Dim frmCetakDataLayanan As New fCetakDataLayanan
        frmCetakDataLayanan.CrDaftarLayanan.ReportSource = ReportLayanan
        ReportLayanan.SetDatabaseLogon("", "DB_PASSWORD")
        ' Crystal uses * as its LIKE wildcard, and each single quote is doubled to stay inside the
        ' string literal (O'Neil becomes 'O''Neil'). This reads the current text box, not the last
        ' searched StrCari, so editing after a search prints a different set than the list shows.
        frmCetakDataLayanan.CrDaftarLayanan.SelectionFormula = "{qDaftarLayanan.nm_layanan} like '*" & Replace(TextBox1.Text, "'", "''") & "*'"
        frmCetakDataLayanan.MdiParent = fUtama
        frmCetakDataLayanan.Show()
    End Sub
End Class
