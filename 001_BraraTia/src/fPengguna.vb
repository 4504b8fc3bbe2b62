' Manages the list of software users. It fills a ListView from the pengguna table and tracks the
' clicked row in form fields. From that selection it opens the add, rename and access dialogs or
' toggles the user's status. Each action checks the selection fields first and ends by clicking
' Button2, which reloads the list and clears the selection. Every query is wrapped in Koneksi and
' PutusKoneksi on each branch. Closing the form is refused until the tables pass a chain of user
' and access checks.
Imports ADODB

Public Class fPengguna
    ''' <summary>
    ''' Name of the last clicked user. An empty value means nothing is selected, and Button5 and
    ''' UbahNamax check for that before acting.
    ''' </summary>
    Public Jebakan As String
    ''' <summary>
    ''' Id and name of the clicked row, set by ListView1_Click and reset to 0 and empty on load and
    ''' on refresh. Button4 requires both before opening the rename dialog.
    ''' </summary>
    Public id_user_rename As Integer
    Public nm_user_rename As String

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Close()
    End Sub


    ''' <summary>
    ''' Runs five count checks in order and cancels the close at the first one that returns zero:
    ''' some user exists, some access row exists, some access is for User Management, some user is
    ''' 'aktif', and some active user holds User Management. For example, with one active user
    ''' lacking that access and one inactive user holding it, the first four checks pass and the
    ''' last cancels.
    ''' </summary>
    Private Sub fPengguna_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        Koneksi()
        rs = New ADODB.Recordset
        rs.Open("Select count(*) From pengguna", cn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
        ' The single-line If calls PutusKoneksi on both branches, so the next check can call
        ' Koneksi again; setting e.Cancel keeps the form open.
        If rs(0).Value = 0 Then PutusKoneksi() : MsgBox("Anda belum memasukkan nama pengguna. Silahkan isi sebelum keluar.") : e.Cancel = True : Exit Sub Else PutusKoneksi()

        Koneksi()
        rs = New ADODB.Recordset
        rs.Open("Select count(*) From akses", cn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
        If rs(0).Value = 0 Then PutusKoneksi() : MsgBox("Pengguna belum anda berikan hak akses. Silahkan isi sebelum keluar.") : e.Cancel = True : Exit Sub Else PutusKoneksi()


        Koneksi()
        rs = New ADODB.Recordset
        rs.Open("select count(*) from akses where akses='User Management'", cn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
        If rs(0).Value = 0 Then PutusKoneksi() : MsgBox("Belum ada pengguna yang bisa akses ke menu user management. Harap memberi satu akses ke menu tersebut.") : e.Cancel = True : Exit Sub Else PutusKoneksi()

        Koneksi()
        rs = New ADODB.Recordset
        rs.Open("Select count(*) From pengguna where status='aktif'", cn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
        If rs(0).Value = 0 Then PutusKoneksi() : MsgBox("Tidak ada pengguna berstatus aktif. Silahkan isi sebelum keluar.") : e.Cancel = True : Exit Sub Else PutusKoneksi()

        Koneksi()
        rs = New ADODB.Recordset
        ' The join on id_user requires both conditions to hold for the same user, which the
        ' separate counts above cannot show.
        rs.Open("Select count(*) From pengguna u, akses a where u.status='aktif' and a.akses='User Management' and u.id_user=a.id_user", cn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
        If rs(0).Value = 0 Then PutusKoneksi() : MsgBox("Tidak ada pengguna berstatus aktif yang bisa akses ke menu User Management! " & Chr(13) & "Silahkan isi sebelum keluar.") : e.Cancel = True : Exit Sub Else PutusKoneksi()

    End Sub

    Private Sub fPengguna_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ListView1.Columns.Clear()
        ListView1.Columns.Add("Nama Pengguna Software", 200)
        ListView1.Columns.Add("Status Pengguna", 100)
        ' Width 0 hides the id column while keeping it as SubItems(2), which the click and status
        ' handlers read back.
        ListView1.Columns.Add("Id User", 0)

        id_user_rename = 0
        nm_user_rename = ""

        ' The status selection is cleared too, so the menu item starts from a fresh row.
        id_user_status = 0
        nm_user_status = ""
        IsiDaftar()
    End Sub

    ''' <summary>
    ''' Rebuilds the list from pengguna in id order. Each record adds one row, with field 1 as the
    ''' name, field 3 as the status and field 0 as the hidden id. The count query comes first, so
    ''' MoveFirst is only reached when records exist, and an empty table leaves the list cleared.
    ''' </summary>
    Private Sub IsiDaftar()
        ListView1.Items.Clear()
        Koneksi()
        rs = New ADODB.Recordset
        rs.Open("Select count(*) from Pengguna", cn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
        If rs(0).Value <> 0 Then
            rs = New ADODB.Recordset
            rs.Open("Select * From pengguna order by id_user asc", cn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
            rs.MoveFirst()
            Do While Not rs.EOF
                With ListView1
                    .Items.Add(rs.Fields(1).Value, 0)
                    .Items(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(3).Value)
                    .Items(ListView1.Items.Count - 1).SubItems.Add(rs.Fields(0).Value)

                End With

                rs.MoveNext()
            Loop
            PutusKoneksi()
        Else PutusKoneksi() : Exit Sub
        End If
    End Sub


    ''' <summary>
    ''' Reloads the list and forgets every selection, so later buttons ask the user to pick a row
    ''' again.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        IsiDaftar()
        Jebakan = ""

        id_user_rename = 0
        nm_user_rename = ""

        id_user_status = 0
        nm_user_status = ""
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        fTambahUser.ShowDialog()
        ' Refreshing after the modal dialog closes shows any user it added.
        Button2.PerformClick()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Both checks must pass before the rename dialog receives the id and the current name.
        If id_user_rename = 0 Then MsgBox("Pilih dulu usernya!", MsgBoxStyle.Information, "Information") : Exit Sub
        If nm_user_rename = "" Then MsgBox("Anda belum memilih nama pengguna yang akan direname!", MsgBoxStyle.Information, "Informasi") : Exit Sub

        With fRenameUser
            .id_user = id_user_rename
            .nm_user = nm_user_rename
            .ShowDialog()
        End With

        Button2.PerformClick()
    End Sub

    ''' <summary>
    ''' Looks up the user named in Jebakan, doubling single quotes for the SQL literal, stores its
    ''' id in id_user_rename and deletes that record. A name that is not found changes nothing. With
    ''' no selection, it shows a message and focuses the list. The list is rebuilt and the selection
    ''' cleared only after a deletion.
    ''' </summary>
    Private Sub UbahNamax()
        If Not Jebakan = "" Then
            Koneksi()
            rs = New ADODB.Recordset
            rs.Open("Select count(nm_user) From pengguna Where Nm_User='" & Replace(Jebakan, "'", "''") & "'", cn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

            If Not rs(0).Value = 0 Then
                rs = New ADODB.Recordset
                rs.Open("Select * From pengguna Where Nm_User='" & Replace(Jebakan, "'", "''") & "'", cn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
                id_user_rename = rs.Fields(0).Value

                rs.Delete()
                PutusKoneksi()

            Else
                PutusKoneksi()
                Exit Sub
            End If
        Else
            MsgBox("Data User yang ingin dihapus belum dipilih, klik pada daftar!", MsgBoxStyle.Information, "Perhatian")
            ListView1.Focus()
            Exit Sub
        End If


        IsiDaftar()
        Jebakan2 = ""
        Jebakan = ""
        Lv2Urut = 0
    End Sub

    ''' <summary>
    ''' Deletes every Akses row for id_user_rename one record at a time. The count query first
    ''' avoids calling MoveFirst on an empty result.
    ''' </summary>
    Private Sub HapusAkses()
        Koneksi()
        rs = New ADODB.Recordset
        rs.Open("Select count(id_user) From Akses Where Id_User=" & id_user_rename & " ", cn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

        If Not rs(0).Value = 0 Then
            rs = New ADODB.Recordset
            rs.Open("Select * From Akses Where Id_User=" & id_user_rename, cn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
            rs.MoveFirst()

            Do Until rs.EOF
                With rs
                    .Delete()
                    .MoveNext()
                End With
            Loop
            PutusKoneksi()
        Else PutusKoneksi() : Exit Sub
        End If

    End Sub

    Private Jebakan2 As String

    Private Lv2Urut As Integer

    Private id_user_status As Integer

    Private Sub ListView1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.Click
        ' Reads the focused row: the name from column 0 and the id from the hidden column 2, whose
        ' text is converted to Integer on assignment.
        Lv2Urut = Me.ListView1.FocusedItem.Index
        Jebakan = ListView1.FocusedItem.SubItems(0).Text

        id_user_rename = ListView1.FocusedItem.SubItems(2).Text
        nm_user_rename = ListView1.FocusedItem.SubItems(0).Text
    End Sub

    Private Sub ListView1_ContextMenuStripChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.ContextMenuStripChanged

    End Sub

    ''' <summary>
    ''' A double-click does the same as the access button.
    ''' </summary>
    Private Sub ListView1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        Button5.PerformClick()
    End Sub

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        If Jebakan = "" Then MsgBox("Pilih dulu usernya!", MsgBoxStyle.Information, "Information") : Exit Sub

        ' The dialog receives the user by name through its TextBox1 before being shown modally;
        ' the list is refreshed afterwards.
        fAksesUser.TextBox1.Text = Jebakan
        fAksesUser.ShowDialog()
        Button2.PerformClick()
    End Sub

    'Kotak Status

    Private nm_user_status As String

    Private Sub mSatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mSatus.Click
        ' Context menu item that does nothing when no row has focus; otherwise it copies that
        ' row's id and name for the status toggle.
        If ListView1.FocusedItem Is Nothing Then Exit Sub
        id_user_status = ListView1.FocusedItem.SubItems(2).Text
        nm_user_status = ListView1.FocusedItem.SubItems(0).Text

        CekStatusPengguna()

    End Sub

    ''' <summary>
    ''' Toggles the status: a stored 'aktif' becomes 'tidak aktif', and any other value becomes
    ''' 'aktif'. The list is then refreshed. The connection is closed before each updater runs,
    ''' because each updater calls Koneksi itself.
    ''' </summary>
    Private Sub CekStatusPengguna()
        Koneksi()
        rs = New ADODB.Recordset
        rs.Open("select status from pengguna where id_user=" & id_user_status, cn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
        If rs(0).Value = "aktif" Then
            PutusKoneksi()
            UbahStatusKeNonAktif()
            Button2.PerformClick()
            Exit Sub
        Else
            PutusKoneksi()
            UbahStatusKeAktif()
            Button2.PerformClick()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Runs the UPDATE only when the id still exists. If the user has been removed meanwhile, the
    ''' count is zero and nothing changes.
    ''' </summary>
    Private Sub UbahStatusKeNonAktif()
        Koneksi()
        rs = New ADODB.Recordset
        rs.Open("select count(*) from pengguna where id_user=" & id_user_status, cn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
        If Not rs(0).Value = 0 Then
            rs = New ADODB.Recordset
            rs.Open("update pengguna set status='tidak aktif' where id_user=" & id_user_status & " ", cn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
            PutusKoneksi()
        Else
            PutusKoneksi()
        End If
    End Sub

    ''' <summary>
    ''' Mirror of UbahStatusKeNonAktif, writing 'aktif' for the same id under the same existence
    ''' check.
    ''' </summary>
    Private Sub UbahStatusKeAktif()
        Koneksi()
        rs = New ADODB.Recordset
        rs.Open("select count(*) from pengguna where id_user=" & id_user_status, cn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
        If Not rs(0).Value = 0 Then
            rs = New ADODB.Recordset
            rs.Open("update pengguna set status='aktif' where id_user=" & id_user_status & " ", cn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
            PutusKoneksi()
        Else
            PutusKoneksi()
        End If
    End Sub

    Private Sub ContextMenuStrip1_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening

    End Sub
End Class
