''' <summary>
''' Main window that guards a database-backed program behind a login and opens its data, report and
''' database forms. When it loads it shows fAboutMe and then runs the login sequence. That sequence
''' counts rows in pengguna and then in akses, opens fPengguna when a table is empty, and otherwise
''' either shows fLogin or logs the user out. The caption of mLogin serves as the logged-in flag for
''' both the exit guard and the login toggle. Toolbar buttons forward to their menu items, and each
''' menu item stores its label in the shared AksesMenu before passing its form to ModulAksesMenu or
''' ModulAksesMenu2.
''' </summary>
Public Class fUtama
    Private Sub mKeluar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mKeluar.Click
        ' A caption of "&Logout" means someone is logged in, so closing is refused until
        ' CekCaptionLogin resets it to "&Login".
        If mLogin.Text = "&Logout" Then
            MsgBox("Tolong Logout dahulu sebelum keluar...", MsgBoxStyle.Information, "Informasi")
            Exit Sub
        End If
        Me.Close()
    End Sub

    Private Sub mLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mLogin.Click
        ' Users are checked before access rights. Either check opens fPengguna when its table is
        ' empty, and only a non-empty access table leads on to login or logout. A failed user
        ' check ends here, so its error is shown once.
        If Not CekTabelPengguna() Then Exit Sub 'buat cek table pengguna kosong
        CekTabelAkses()  'buat cek table akses kososng
    End Sub

    ''' <summary>
    ''' Runs only after CekTabelPengguna succeeds. Every error path closes the main window.
    ''' </summary>
    Private Sub CekTabelAkses()
        On Error GoTo Hell
        Call Koneksi()
        rs = New ADODB.Recordset
        rs.Open("Select count(*) from akses", cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        ' If akses has no rows, the user is sent to fPengguna instead of the login form. The
        ' connection is released in both branches before any dialog opens, so it is not held while
        ' that dialog is modal.
        If rs.Fields(0).Value = 0 Then
            Call PutusKoneksi()
            fPengguna.ShowDialog()
        Else
            Call PutusKoneksi()
            Call CekCaptionLogin()
        End If
        ' Without this exit the success path would fall into the handler, where Err.Number is 0
        ' and the window would close.
        Exit Sub
Hell:
        Select Case Err.Number
            Case 0
                Me.Close()
            ' The code answers this error number with the message that db.txt is empty.
            Case -2147217843
                MsgBox("File db.txt masih kosong. Hubungi programmer!", MsgBoxStyle.Information, "Informasi")
                Me.Close()
            Case Else
                MsgBox("Nomer Error: " & Err.Number & vbCr & "Deskripsi Error: " & Err.Description)
                Me.Close()
        End Select

    End Sub
    Private Sub CekCaptionLogin()
        ' With "&Login" the fLogin dialog opens. Any other caption is treated as logged in and
        ' starts the logout flow.
        If mLogin.Text = "&Login" Then
            fLogin.ShowDialog()
        Else
            ' Answering No leaves the session unchanged.
            If MsgBox("Anda yakin ingin Logout?", vbYesNo, "Konfirmasi") = vbNo Then Exit Sub
            ' Logout resets the user id to 0, the menu and toolbar captions, the window title and
            ' the user name together, which puts the login state back to how it is before a login.
            IdUserAktif = 0
            With Me
                .mLogin.Text = "&Login"
                .tLogin.Text = "Login"
                .Text = "BraraTia"
                NmUserAktifLogin = ""
            End With
        End If
    End Sub


    ''' <summary>
    ''' Returns True only when no error occurs, even if fPengguna had to be shown. After an error
    ''' the handler closes the window and the function ends with the default False, which makes
    ''' mLogin_Click stop before the akses check.
    ''' </summary>
    Private Function CekTabelPengguna() As Boolean
        On Error GoTo hell
        Call Koneksi()
        rs = New ADODB.Recordset
        rs.Open("Select count(*) from pengguna", cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If rs.Fields(0).Value = 0 Then
            Call PutusKoneksi()
            fPengguna.ShowDialog()
        Else
            Call PutusKoneksi()
        End If
        ' Return leaves the function before the hl label, so the handler runs only after a jump
        ' from On Error.
        Return True
hell:
        Select Case Err.Number
            Case 0
                Me.Close()
            Case -2147217843
                MsgBox("File db.txt masih kosong. Hubungi programmer!", MsgBoxStyle.Information, "Informasi")
                Me.Close()
            Case Else
                MsgBox("Nomer Error: " & Err.Number & vbCr & "Deskripsi Error: " & Err.Description)
                Me.Close()
        End Select
    End Function

    Private Sub tKeluar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tKeluar.Click
        ' Toolbar buttons only forward to their menu items, so each action's logic lives in one
        ' menu handler.
        mKeluar.PerformClick()
    End Sub

    Private Sub tLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tLogin.Click
        mLogin.PerformClick()
    End Sub

    Private Sub mKategori_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mKategori.Click
        ' AksesMenu is assigned before every ModulAksesMenu or ModulAksesMenu2 call, so the shared
        ' value holds this item's label when the form is passed on.
        AksesMenu = "Data Kategori"
        Call ModulAksesMenu(fKategori)
    End Sub

    Private Sub tKategori_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tKategori.Click
        mKategori.PerformClick()
    End Sub

    Private Sub mSatuan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mSatuan.Click
        AksesMenu = "Data Satuan"
        Call ModulAksesMenu(fSatuan)
    End Sub

    Private Sub tSatuan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tSatuan.Click
        mSatuan.PerformClick()
    End Sub

    Private Sub mPelanggan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mPelanggan.Click
        AksesMenu = "Data Pelanggan"
        ' Pelanggan, Layanan, Order, Ambil and the four reports go through ModulAksesMenu2. The
        ' category, unit, user, password, company and database items use ModulAksesMenu.
        Call ModulAksesMenu2(fKustomer)
    End Sub

    Private Sub tPelanggan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tPelanggan.Click
        mPelanggan.PerformClick()
    End Sub

    Private Sub mLayanan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mLayanan.Click
        AksesMenu = "Data Layanan"
        Call ModulAksesMenu2(fLayanan)
    End Sub

    Private Sub tLayanan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tLayanan.Click
        mLayanan.PerformClick()
    End Sub

    Private Sub mOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mOrder.Click
        AksesMenu = "Data Order"
        Call ModulAksesMenu2(fOrder)
    End Sub

    Private Sub tOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tOrder.Click
        mOrder.PerformClick()
    End Sub

    Private Sub mAmbil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mAmbil.Click
        AksesMenu = "Data Pengambilan"
        Call ModulAksesMenu2(fAmbil)
    End Sub

    Private Sub tAmbil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tAmbil.Click
        mAmbil.PerformClick()
    End Sub

    Private Sub mUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mUser.Click
        AksesMenu = "User Management"
        ' The same fPengguna form is also opened directly by the table checks when pengguna or
        ' akses is empty.
        Call ModulAksesMenu(fPengguna)
    End Sub

    Private Sub tPengguna_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tPengguna.Click
        mUser.PerformClick()
    End Sub

    Private Sub mUbahPassword_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mUbahPassword.Click
        AksesMenu = "Ubah Password"
        Call ModulAksesMenu(fUbahPassword)
    End Sub

    Private Sub mSettingDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mSettingDB.Click
        AksesMenu = "Setting Database"
        Call ModulAksesMenu(fSettingDB)
    End Sub

    Private Sub mBackupDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mBackupDB.Click
        AksesMenu = "Backup Database"
        Call ModulAksesMenu(fBackupDB)
    End Sub

    Private Sub mResetDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mResetDB.Click
        AksesMenu = "Reset Database"
        Call ModulAksesMenu(fResetDB)
    End Sub

    Private Sub fUtama_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The about dialog is modal, so the login sequence starts only after it is closed.
        fAboutMe.ShowDialog()
        ' This click runs the pengguna and akses checks and then the login, so a database error
        ' here closes the main window during Load.
        mLogin.PerformClick() 'buat aktifasi form login
    End Sub

    Private Sub mRestoreDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mRestoreDB.Click
        AksesMenu = "Restore Database"
        Call ModulAksesMenu(fRestoreDB)
    End Sub

    Private Sub mLapLayanan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mLapLayanan.Click
        AksesMenu = "Report Daftar Layanan"
        Call ModulAksesMenu2(fRptDaftarLayanan)
    End Sub

    Private Sub mLapPelanggan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mLapPelanggan.Click
        AksesMenu = "Report Daftar Pelanggan"
        Call ModulAksesMenu2(fRptDaftarPelanggan)
    End Sub

    Private Sub mLapOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mLapOrder.Click
        AksesMenu = "Report Daftar Order"
        Call ModulAksesMenu2(fRptDaftarOrder)
    End Sub

    Private Sub mLapAmbil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mLapAmbil.Click
        AksesMenu = "Report Daftar Pengambilan"
        Call ModulAksesMenu2(fRptDaftarAmbil)
    End Sub

    Private Sub HakCiptaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HakCiptaToolStripMenuItem.Click
        ' Shows the same about dialog as at startup, without any access check.
        fAboutMe.ShowDialog()
    End Sub

    Private Sub mPerusahaan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mPerusahaan.Click
        AksesMenu = "Setting Perusahaan"
        Call ModulAksesMenu(fPerusahaan)
    End Sub

    Private Sub ControlPanelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ControlPanelToolStripMenuItem.Click

    End Sub

End Class
