Imports System.Reflection
Imports System.Threading
Imports Mono.Data.Sqlite

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Base of the tests: each test runs on the one UI thread, on its own fresh database, with the
''' program's default form instances new; the dialogs and message boxes it opens are answered in
''' the order the test queued the answers, as a user would.
''' </summary>
Public MustInherit Class Uji
    Implements IDisposable

    Private Shared ReadOnly Kerja As New Concurrent.BlockingCollection(Of Action)
    Private Shared UiThread As Thread
    Protected Shared ReadOnly Folder As String = IO.Path.GetDirectoryName(GetType(Uji).Assembly.Location)
    Protected ReadOnly PathDB As String = IO.Path.Combine(IO.Path.GetTempPath(), "brara-" & Guid.NewGuid().ToString("N") & ".mdb")
    ''' <summary>The texts of the message boxes answered, in order.</summary>
    Protected ReadOnly Pesan As New List(Of String)
    Protected ReadOnly Cetakan As New IO.StringWriter
    Private ReadOnly Jawaban As New Queue(Of KeyValuePair(Of Func(Of Form, Boolean), Action(Of Form)))
    Private ReadOnly Sibuk As New HashSet(Of Form)
    Private ReadOnly Galat As New List(Of String)
    Private WithEvents Jam As System.Windows.Forms.Timer
    Private Tunggu As Integer

    Protected Sub New()
        SQL(IO.File.ReadAllText(IO.Path.Combine(Folder, "BraraTia.sql")))
        IO.File.WriteAllText(IO.Path.Combine(Folder, "db.txt"), PathDB)
    End Sub

    Friend ReadOnly Property Forms As Global.BraraTia.My.MyProject.MyForms
        Get
            Return Global.BraraTia.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>Runs SQL on the test's database straight, for setting up and reading back.</summary>
    Protected Function SQL(ByVal Perintah As String) As List(Of Object())
        Dim Hasil As New List(Of Object())
        Using c As New SqliteConnection("Data Source=" & PathDB)
            c.Open()
            Using r As SqliteDataReader = New SqliteCommand(Perintah, c).ExecuteReader()
                Do While r.Read()
                    Dim Baris(r.FieldCount - 1) As Object
                    r.GetValues(Baris)
                    Hasil.Add(Baris)
                Loop
            End Using
        End Using
        Return Hasil
    End Function

    ''' <summary>The rows of a query, each as its values joined by |.</summary>
    Protected Function Baris(ByVal Perintah As String) As String()
        Return SQL(Perintah).Select(Function(r) String.Join("|", r)).ToArray()
    End Function

    ''' <summary>Categories, units, two services, two customers and the company.</summary>
    Protected Sub DataContoh()
        SQL("insert into kategori (nm_kategori) values ('Kiloan'); insert into satuan (nm_satuan) values ('kg'); insert into satuan (nm_satuan) values ('pcs');" &
            "insert into layanan (nm_layanan, keterangan, id_kategori, id_satuan, harga_jual) values ('Cuci', '', 1, 1, 7000), ('Setrika', '', 1, 2, 5000);" &
            "insert into customer (nm_customer, alamat) values ('Ani', 'Jl. Mawar'), ('Budi', 'Jl. Melati');" &
            "insert into perusahaan (nm_perusahaan, alamat, telepon) values ('Laundry Bersih', 'Jl. Sukajadi 5', '022-123')")
    End Sub

    ''' <summary>Order ORD-1 of Budi, with two services, still to collect; ORD-2 of Ani collected.</summary>
    Protected Sub DataOrder()
        SQL("insert into tOrder (no_order, tgl_order, jam_order, id_customer, id_user, total_harga, total_bayar, status_ambil) values " &
            "('ORD-1', '2026-12-14 00:00:00', '1899-12-30 09:15:00', 2, 1, 31000, 10000, 'Belum'), ('ORD-2', '2026-12-14 00:00:00', '1899-12-30 10:00:00', 1, 1, 7000, 7000, 'Sudah Ambil');" &
            "insert into detail_order (id_order, id_layanan, qty, harga_satuan) values (1, 1, 3, 7000), (1, 2, 2, 5000), (2, 1, 1, 7000)")
    End Sub

    ''' <summary>An active user holding the given access names.</summary>
    Protected Sub Pengguna(ByVal Nama As String, ByVal Password As String, ByVal ParamArray Akses() As String)
        SQL("insert into pengguna (nm_user, password, status) values ('" & Nama & "', '" & Password & "', 'aktif')")
        For Each a As String In Akses
            SQL("insert into akses (id_user, akses) select id_user, '" & a & "' from pengguna where nm_user='" & Nama & "'")
        Next
    End Sub

    ''' <summary>Starts the program as its start does: Hak Cipta, then the login, answered with
    ''' the given user or cancelled.</summary>
    Protected Sub Mulai(Optional ByVal Nama As String = Nothing, Optional ByVal Password As String = "")
        Dialog(Of fAboutMe)(Sub(f) f.Button1.PerformClick())
        If Nama Is Nothing Then
            Dialog(Of fLogin)(Sub(f) f.Button2.PerformClick())
        Else
            Dialog(Of fLogin)(Sub(f) Masuk(f, Nama, Password))
        End If
        Forms.fUtama.Show()
    End Sub

    Protected Shared Sub Masuk(ByVal f As fLogin, ByVal Nama As String, ByVal Password As String)
        f.TextBox1.Text = Nama
        f.TextBox2.Text = Password
        f.Button1.PerformClick()
    End Sub

    ''' <summary>Runs the test's steps on the UI thread and waits for them.</summary>
    Protected Sub Jalankan(ByVal Langkah As Action)
        SyncLock Kerja
            If UiThread Is Nothing Then
                UiThread = New Thread(Sub()
                                          For Each a As Action In Kerja.GetConsumingEnumerable()
                                              a()
                                          Next
                                      End Sub)
                UiThread.IsBackground = True
                UiThread.SetApartmentState(ApartmentState.STA)
                UiThread.Start()
            End If
        End SyncLock
        Dim Selesai As New ManualResetEvent(False)
        Dim Salah As Exception = Nothing
        Kerja.Add(Sub()
                      Dim Keluaran As IO.TextWriter = Console.Out
                      Console.SetOut(Cetakan)
                      Try
                          Jam = New System.Windows.Forms.Timer With {.Interval = 50}
                          Jam.Start()
                          Langkah()
                      Catch ex As Exception
                          Salah = ex
                      Finally
                          Jam.Dispose()
                          Console.SetOut(Keluaran)
                          Bersihkan()
                          Selesai.Set()
                      End Try
                  End Sub)
        Assert.True(Selesai.WaitOne(120000), "the test's steps did not end")
        If Salah IsNot Nothing Then Galat.Add(Salah.ToString())
        Assert.True(Galat.Count = 0, String.Join(vbLf, Galat))
        Assert.True(Jawaban.Count = 0, Jawaban.Count & " answers were not used")
    End Sub

    ''' <summary>Queues an answer for the next dialog of type T.</summary>
    Protected Sub Dialog(Of T As Form)(ByVal Aksi As Action(Of T))
        Jawaban.Enqueue(New KeyValuePair(Of Func(Of Form, Boolean), Action(Of Form))(Function(f) TypeOf f Is T, Sub(f) Aksi(CType(f, T))))
    End Sub

    ''' <summary>Queues the button pressed on the next message box; its text goes into Pesan.</summary>
    Protected Sub Jawab(ByVal Hasil As DialogResult)
        Jawaban.Enqueue(New KeyValuePair(Of Func(Of Form, Boolean), Action(Of Form))(
            Function(f) f.GetType().Name = "MessageBoxForm",
            Sub(f)
                Pesan.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                f.DialogResult = Hasil
            End Sub))
    End Sub

    ''' <summary>Queues the path typed into the next open or save dialog, then its Open or Save.</summary>
    Protected Sub PilihFile(ByVal Path As String)
        Jawaban.Enqueue(New KeyValuePair(Of Func(Of Form, Boolean), Action(Of Form))(
            Function(f) f.GetType().Name = "DialogForm",
            Sub(f)
                f.Controls.OfType(Of ComboBox).First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso Not c.Text.Contains("*")).Text = Path
                f.Controls.OfType(Of Button).First(Function(b) b.Text = "Save" OrElse b.Text = "Open").PerformClick()
            End Sub))
    End Sub

    ''' <summary>The dialog on top gets the next answer when it is the one that answer is for.</summary>
    Private Sub Jam_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Jam.Tick
        Dim Atas As Form = Nothing
        For Each f As Form In Application.OpenForms
            If f.Visible AndAlso f.Modal Then Atas = f
        Next
        If Atas Is Nothing OrElse Sibuk.Contains(Atas) Then Tunggu = 0 : Exit Sub
        If Jawaban.Count > 0 AndAlso Jawaban.Peek().Key(Atas) Then
            Dim Aksi As Action(Of Form) = Jawaban.Dequeue().Value
            Sibuk.Add(Atas)
            Tunggu = 0
            Atas.BeginInvoke(New MethodInvoker(Sub()
                                                   Try
                                                       Aksi(Atas)
                                                   Catch ex As Exception
                                                       Galat.Add(ex.ToString())
                                                   End Try
                                                   Sibuk.Remove(Atas)
                                               End Sub))
        Else
            Tunggu += 1
            If Tunggu < 60 Then Exit Sub
            Tunggu = 0
            Galat.Add("no answer for " & Atas.GetType().Name & ": " & Atas.Text & " " & If(Atas.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)?.GetValue(Atas), ""))
            Atas.DialogResult = DialogResult.Cancel
            Atas.Close()
        End If
    End Sub

    ''' <summary>Raises a protected event method of a control, as a click or key would.</summary>
    Protected Shared Sub Picu(ByVal c As Control, ByVal Metode As String, ByVal e As EventArgs)
        c.GetType().GetMethod(Metode, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
    End Sub

    Protected Shared Sub Enter(ByVal c As Control)
        Picu(c, "OnKeyPress", New KeyPressEventArgs(ChrW(13)))
    End Sub

    ''' <summary>Focuses the row whose first column reads Teks and clicks it.</summary>
    Protected Shared Sub PilihBaris(ByVal lv As ListView, ByVal Teks As String, Optional ByVal Metode As String = "OnClick")
        Dim Item As ListViewItem = lv.Items.Cast(Of ListViewItem).First(Function(i) i.Text = Teks)
        Item.Selected = True
        lv.FocusedItem = Item
        Picu(lv, Metode, EventArgs.Empty)
    End Sub

    ''' <summary>Closes every form and lets the program start anew on the next test.</summary>
    Private Sub Bersihkan()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
        For Each Fi As FieldInfo In Forms.GetType().GetFields(BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance)
            If GetType(Form).IsAssignableFrom(Fi.FieldType) Then
                Dim f As Form = Fi.GetValue(Forms)
                If f IsNot Nothing Then f.Dispose()
                Fi.SetValue(Forms, Nothing)
            End If
        Next
        Global.BraraTia.ModulKoneksi.IdUserAktif = 0
        Global.BraraTia.ModulKoneksi.NmUserAktifLogin = ""
        Global.BraraTia.ModulKoneksi.AksesMenu = ""
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each File As String In IO.Directory.GetFiles(IO.Path.GetTempPath(), IO.Path.GetFileName(PathDB) & "*")
            IO.File.Delete(File)
        Next
        For Each Folder As String In IO.Directory.GetDirectories(IO.Path.GetTempPath(), IO.Path.GetFileName(PathDB) & "*")
            IO.Directory.Delete(Folder, True)
        Next
    End Sub
End Class
