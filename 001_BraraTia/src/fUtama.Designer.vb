<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fUtama
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fUtama))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tLogin = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tKategori = New System.Windows.Forms.ToolStripButton()
        Me.tSatuan = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tPelanggan = New System.Windows.Forms.ToolStripButton()
        Me.tLayanan = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tOrder = New System.Windows.Forms.ToolStripButton()
        Me.tAmbil = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tPengguna = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.tKeluar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mLogin = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.mKeluar = New System.Windows.Forms.ToolStripMenuItem()
        Me.MasterDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mKategori = New System.Windows.Forms.ToolStripMenuItem()
        Me.mSatuan = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mPelanggan = New System.Windows.Forms.ToolStripMenuItem()
        Me.mLayanan = New System.Windows.Forms.ToolStripMenuItem()
        Me.TransaksiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mOrder = New System.Windows.Forms.ToolStripMenuItem()
        Me.mAmbil = New System.Windows.Forms.ToolStripMenuItem()
        Me.LaporanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mLapLayanan = New System.Windows.Forms.ToolStripMenuItem()
        Me.mLapPelanggan = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.mLapOrder = New System.Windows.Forms.ToolStripMenuItem()
        Me.mLapAmbil = New System.Windows.Forms.ToolStripMenuItem()
        Me.ControlPanelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mUser = New System.Windows.Forms.ToolStripMenuItem()
        Me.mUbahPassword = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.mSettingDB = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.mBackupDB = New System.Windows.Forms.ToolStripMenuItem()
        Me.mResetDB = New System.Windows.Forms.ToolStripMenuItem()
        Me.mRestoreDB = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.mPerusahaan = New System.Windows.Forms.ToolStripMenuItem()
        Me.mHakCipta = New System.Windows.Forms.ToolStripMenuItem()
        Me.HakCiptaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.mAktivasi = New System.Windows.Forms.ToolStripMenuItem()
        Me.mPanduan = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tLogin, Me.ToolStripSeparator1, Me.tKategori, Me.tSatuan, Me.ToolStripSeparator3, Me.tPelanggan, Me.tLayanan, Me.ToolStripSeparator4, Me.tOrder, Me.tAmbil, Me.ToolStripSeparator5, Me.tPengguna, Me.ToolStripSeparator6, Me.tKeluar, Me.ToolStripSeparator7})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(743, 53)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tLogin
        '
        Me.tLogin.AutoSize = False
        Me.tLogin.Image = CType(resources.GetObject("tLogin.Image"), System.Drawing.Image)
        Me.tLogin.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tLogin.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tLogin.Name = "tLogin"
        Me.tLogin.Size = New System.Drawing.Size(70, 50)
        Me.tLogin.Text = "Login"
        Me.tLogin.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 53)
        '
        'tKategori
        '
        Me.tKategori.AutoSize = False
        Me.tKategori.Image = CType(resources.GetObject("tKategori.Image"), System.Drawing.Image)
        Me.tKategori.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tKategori.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tKategori.Name = "tKategori"
        Me.tKategori.Size = New System.Drawing.Size(70, 50)
        Me.tKategori.Text = "Kategori"
        Me.tKategori.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tSatuan
        '
        Me.tSatuan.AutoSize = False
        Me.tSatuan.Image = CType(resources.GetObject("tSatuan.Image"), System.Drawing.Image)
        Me.tSatuan.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tSatuan.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tSatuan.Name = "tSatuan"
        Me.tSatuan.Size = New System.Drawing.Size(70, 50)
        Me.tSatuan.Text = "Satuan"
        Me.tSatuan.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 53)
        '
        'tPelanggan
        '
        Me.tPelanggan.AutoSize = False
        Me.tPelanggan.Image = CType(resources.GetObject("tPelanggan.Image"), System.Drawing.Image)
        Me.tPelanggan.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tPelanggan.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tPelanggan.Name = "tPelanggan"
        Me.tPelanggan.Size = New System.Drawing.Size(70, 50)
        Me.tPelanggan.Text = "Pelanggan"
        Me.tPelanggan.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tLayanan
        '
        Me.tLayanan.AutoSize = False
        Me.tLayanan.Image = CType(resources.GetObject("tLayanan.Image"), System.Drawing.Image)
        Me.tLayanan.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tLayanan.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tLayanan.Name = "tLayanan"
        Me.tLayanan.Size = New System.Drawing.Size(70, 50)
        Me.tLayanan.Text = "Layanan"
        Me.tLayanan.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 53)
        '
        'tOrder
        '
        Me.tOrder.AutoSize = False
        Me.tOrder.Image = CType(resources.GetObject("tOrder.Image"), System.Drawing.Image)
        Me.tOrder.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tOrder.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tOrder.Name = "tOrder"
        Me.tOrder.Size = New System.Drawing.Size(70, 50)
        Me.tOrder.Text = "Order"
        Me.tOrder.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tAmbil
        '
        Me.tAmbil.AutoSize = False
        Me.tAmbil.Image = CType(resources.GetObject("tAmbil.Image"), System.Drawing.Image)
        Me.tAmbil.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tAmbil.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tAmbil.Name = "tAmbil"
        Me.tAmbil.Size = New System.Drawing.Size(70, 50)
        Me.tAmbil.Text = "Ambil"
        Me.tAmbil.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 53)
        '
        'tPengguna
        '
        Me.tPengguna.AutoSize = False
        Me.tPengguna.Image = CType(resources.GetObject("tPengguna.Image"), System.Drawing.Image)
        Me.tPengguna.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tPengguna.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tPengguna.Name = "tPengguna"
        Me.tPengguna.Size = New System.Drawing.Size(70, 50)
        Me.tPengguna.Text = "Pengguna"
        Me.tPengguna.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 53)
        '
        'tKeluar
        '
        Me.tKeluar.AutoSize = False
        Me.tKeluar.Image = CType(resources.GetObject("tKeluar.Image"), System.Drawing.Image)
        Me.tKeluar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tKeluar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tKeluar.Name = "tKeluar"
        Me.tKeluar.Size = New System.Drawing.Size(70, 50)
        Me.tKeluar.Text = "Keluar"
        Me.tKeluar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 53)
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.MasterDataToolStripMenuItem, Me.TransaksiToolStripMenuItem, Me.LaporanToolStripMenuItem, Me.ControlPanelToolStripMenuItem, Me.mHakCipta})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(743, 24)
        Me.MenuStrip1.TabIndex = 2
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mLogin, Me.ToolStripSeparator8, Me.mKeluar})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(54, 20)
        Me.ToolStripMenuItem1.Text = "&Sistem"
        '
        'mLogin
        '
        Me.mLogin.Image = CType(resources.GetObject("mLogin.Image"), System.Drawing.Image)
        Me.mLogin.Name = "mLogin"
        Me.mLogin.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.mLogin.Size = New System.Drawing.Size(148, 22)
        Me.mLogin.Text = "&Login"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(145, 6)
        '
        'mKeluar
        '
        Me.mKeluar.Image = CType(resources.GetObject("mKeluar.Image"), System.Drawing.Image)
        Me.mKeluar.Name = "mKeluar"
        Me.mKeluar.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.mKeluar.Size = New System.Drawing.Size(148, 22)
        Me.mKeluar.Text = "&Keluar"
        '
        'MasterDataToolStripMenuItem
        '
        Me.MasterDataToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mKategori, Me.mSatuan, Me.ToolStripSeparator2, Me.mPelanggan, Me.mLayanan})
        Me.MasterDataToolStripMenuItem.Name = "MasterDataToolStripMenuItem"
        Me.MasterDataToolStripMenuItem.Size = New System.Drawing.Size(82, 20)
        Me.MasterDataToolStripMenuItem.Text = "&Master Data"
        '
        'mKategori
        '
        Me.mKategori.Image = CType(resources.GetObject("mKategori.Image"), System.Drawing.Image)
        Me.mKategori.Name = "mKategori"
        Me.mKategori.Size = New System.Drawing.Size(130, 22)
        Me.mKategori.Text = "&Kategori"
        '
        'mSatuan
        '
        Me.mSatuan.Image = CType(resources.GetObject("mSatuan.Image"), System.Drawing.Image)
        Me.mSatuan.Name = "mSatuan"
        Me.mSatuan.Size = New System.Drawing.Size(130, 22)
        Me.mSatuan.Text = "&Satuan"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(127, 6)
        '
        'mPelanggan
        '
        Me.mPelanggan.Image = CType(resources.GetObject("mPelanggan.Image"), System.Drawing.Image)
        Me.mPelanggan.Name = "mPelanggan"
        Me.mPelanggan.Size = New System.Drawing.Size(130, 22)
        Me.mPelanggan.Text = "&Pelanggan"
        '
        'mLayanan
        '
        Me.mLayanan.Image = CType(resources.GetObject("mLayanan.Image"), System.Drawing.Image)
        Me.mLayanan.Name = "mLayanan"
        Me.mLayanan.Size = New System.Drawing.Size(130, 22)
        Me.mLayanan.Text = "&Layanan"
        '
        'TransaksiToolStripMenuItem
        '
        Me.TransaksiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mOrder, Me.mAmbil})
        Me.TransaksiToolStripMenuItem.Name = "TransaksiToolStripMenuItem"
        Me.TransaksiToolStripMenuItem.Size = New System.Drawing.Size(67, 20)
        Me.TransaksiToolStripMenuItem.Text = "&Transaksi"
        '
        'mOrder
        '
        Me.mOrder.Image = CType(resources.GetObject("mOrder.Image"), System.Drawing.Image)
        Me.mOrder.Name = "mOrder"
        Me.mOrder.Size = New System.Drawing.Size(144, 22)
        Me.mOrder.Text = "&Order"
        '
        'mAmbil
        '
        Me.mAmbil.Image = CType(resources.GetObject("mAmbil.Image"), System.Drawing.Image)
        Me.mAmbil.Name = "mAmbil"
        Me.mAmbil.Size = New System.Drawing.Size(144, 22)
        Me.mAmbil.Text = "Peng&ambilan"
        '
        'LaporanToolStripMenuItem
        '
        Me.LaporanToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mLapLayanan, Me.mLapPelanggan, Me.ToolStripSeparator9, Me.mLapOrder, Me.mLapAmbil})
        Me.LaporanToolStripMenuItem.Name = "LaporanToolStripMenuItem"
        Me.LaporanToolStripMenuItem.Size = New System.Drawing.Size(62, 20)
        Me.LaporanToolStripMenuItem.Text = "&Laporan"
        '
        'mLapLayanan
        '
        Me.mLapLayanan.Image = CType(resources.GetObject("mLapLayanan.Image"), System.Drawing.Image)
        Me.mLapLayanan.Name = "mLapLayanan"
        Me.mLapLayanan.Size = New System.Drawing.Size(263, 22)
        Me.mLapLayanan.Text = "Daftar Layanan Laundry"
        '
        'mLapPelanggan
        '
        Me.mLapPelanggan.Image = CType(resources.GetObject("mLapPelanggan.Image"), System.Drawing.Image)
        Me.mLapPelanggan.Name = "mLapPelanggan"
        Me.mLapPelanggan.Size = New System.Drawing.Size(263, 22)
        Me.mLapPelanggan.Text = "Daftar Pelanggan Laundry"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(260, 6)
        '
        'mLapOrder
        '
        Me.mLapOrder.Image = CType(resources.GetObject("mLapOrder.Image"), System.Drawing.Image)
        Me.mLapOrder.Name = "mLapOrder"
        Me.mLapOrder.Size = New System.Drawing.Size(263, 22)
        Me.mLapOrder.Text = "Report Daftar Order Laundry"
        '
        'mLapAmbil
        '
        Me.mLapAmbil.Image = CType(resources.GetObject("mLapAmbil.Image"), System.Drawing.Image)
        Me.mLapAmbil.Name = "mLapAmbil"
        Me.mLapAmbil.Size = New System.Drawing.Size(263, 22)
        Me.mLapAmbil.Text = "Report Daftar Pengambilan Laundry"
        '
        'ControlPanelToolStripMenuItem
        '
        Me.ControlPanelToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mUser, Me.mUbahPassword, Me.ToolStripSeparator10, Me.mSettingDB, Me.ToolStripSeparator11, Me.mBackupDB, Me.mResetDB, Me.mRestoreDB, Me.ToolStripSeparator13, Me.mPerusahaan})
        Me.ControlPanelToolStripMenuItem.Name = "ControlPanelToolStripMenuItem"
        Me.ControlPanelToolStripMenuItem.Size = New System.Drawing.Size(91, 20)
        Me.ControlPanelToolStripMenuItem.Text = "&Control Panel"
        '
        'mUser
        '
        Me.mUser.Image = CType(resources.GetObject("mUser.Image"), System.Drawing.Image)
        Me.mUser.Name = "mUser"
        Me.mUser.Size = New System.Drawing.Size(197, 22)
        Me.mUser.Text = "&User Management"
        '
        'mUbahPassword
        '
        Me.mUbahPassword.Image = CType(resources.GetObject("mUbahPassword.Image"), System.Drawing.Image)
        Me.mUbahPassword.Name = "mUbahPassword"
        Me.mUbahPassword.Size = New System.Drawing.Size(197, 22)
        Me.mUbahPassword.Text = "Ubah &Password"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(194, 6)
        '
        'mSettingDB
        '
        Me.mSettingDB.Image = CType(resources.GetObject("mSettingDB.Image"), System.Drawing.Image)
        Me.mSettingDB.Name = "mSettingDB"
        Me.mSettingDB.Size = New System.Drawing.Size(197, 22)
        Me.mSettingDB.Text = "&Setting Database Server"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(194, 6)
        '
        'mBackupDB
        '
        Me.mBackupDB.Image = CType(resources.GetObject("mBackupDB.Image"), System.Drawing.Image)
        Me.mBackupDB.Name = "mBackupDB"
        Me.mBackupDB.Size = New System.Drawing.Size(197, 22)
        Me.mBackupDB.Text = "&Backup Database"
        '
        'mResetDB
        '
        Me.mResetDB.Image = CType(resources.GetObject("mResetDB.Image"), System.Drawing.Image)
        Me.mResetDB.Name = "mResetDB"
        Me.mResetDB.Size = New System.Drawing.Size(197, 22)
        Me.mResetDB.Text = "&Reset Database"
        '
        'mRestoreDB
        '
        Me.mRestoreDB.Image = CType(resources.GetObject("mRestoreDB.Image"), System.Drawing.Image)
        Me.mRestoreDB.Name = "mRestoreDB"
        Me.mRestoreDB.Size = New System.Drawing.Size(197, 22)
        Me.mRestoreDB.Text = "Restore &Database"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(194, 6)
        '
        'mPerusahaan
        '
        Me.mPerusahaan.Image = CType(resources.GetObject("mPerusahaan.Image"), System.Drawing.Image)
        Me.mPerusahaan.Name = "mPerusahaan"
        Me.mPerusahaan.Size = New System.Drawing.Size(197, 22)
        Me.mPerusahaan.Text = "Setting Perusahaan"
        '
        'mHakCipta
        '
        Me.mHakCipta.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HakCiptaToolStripMenuItem, Me.ToolStripSeparator12, Me.mAktivasi, Me.mPanduan})
        Me.mHakCipta.Name = "mHakCipta"
        Me.mHakCipta.Size = New System.Drawing.Size(63, 20)
        Me.mHakCipta.Text = "&Bantuan"
        '
        'HakCiptaToolStripMenuItem
        '
        Me.HakCiptaToolStripMenuItem.Image = CType(resources.GetObject("HakCiptaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.HakCiptaToolStripMenuItem.Name = "HakCiptaToolStripMenuItem"
        Me.HakCiptaToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.HakCiptaToolStripMenuItem.Text = "&Hak Cipta"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(167, 6)
        '
        'mAktivasi
        '
        Me.mAktivasi.Image = CType(resources.GetObject("mAktivasi.Image"), System.Drawing.Image)
        Me.mAktivasi.Name = "mAktivasi"
        Me.mAktivasi.Size = New System.Drawing.Size(170, 22)
        Me.mAktivasi.Text = "&Aktivasi Software"
        '
        'mPanduan
        '
        Me.mPanduan.Image = CType(resources.GetObject("mPanduan.Image"), System.Drawing.Image)
        Me.mPanduan.Name = "mPanduan"
        Me.mPanduan.Size = New System.Drawing.Size(170, 22)
        Me.mPanduan.Text = "&Panduan Software"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 359)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(743, 22)
        Me.StatusStrip1.TabIndex = 3
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(119, 17)
        Me.ToolStripStatusLabel1.Text = "Contoso Software"
        '
        'fUtama
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(743, 381)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "fUtama"
        Me.Text = "BraraTia"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tLogin As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tKategori As System.Windows.Forms.ToolStripButton
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mLogin As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mKeluar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MasterDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mKategori As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mSatuan As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mLayanan As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mPelanggan As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TransaksiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tSatuan As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tPelanggan As System.Windows.Forms.ToolStripButton
    Friend WithEvents tLayanan As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tOrder As System.Windows.Forms.ToolStripButton
    Friend WithEvents tAmbil As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tPengguna As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tKeluar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mOrder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mAmbil As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LaporanToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mLapLayanan As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mLapPelanggan As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mLapOrder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mLapAmbil As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ControlPanelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mUser As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mUbahPassword As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mSettingDB As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mBackupDB As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mResetDB As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mRestoreDB As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mHakCipta As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HakCiptaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mAktivasi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mPanduan As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mPerusahaan As System.Windows.Forms.ToolStripMenuItem

End Class
