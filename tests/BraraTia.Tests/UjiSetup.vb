''' <summary>The installer copies the package, makes the shortcuts, and Selesai closes it.</summary>
Public Class UjiSetup
    Inherits Uji

    ''' <summary>
    ''' The scratch folder sits beside the database path, so each test installs into its own place.
    ''' </summary>
    Private ReadOnly Kerja As String = PathDB & ".setup"

    ''' <summary>Runs fSetup in the scratch folder from Lanjut until its button reads Selesai, at the
    ''' given step, then presses Selesai.</summary>
    Private Sub Pasang(Optional ByVal Persen As String = "100%")
        IO.Directory.CreateDirectory(Kerja)
        Dim Asal As String = Environment.CurrentDirectory
        ' Changing the current directory makes the installer's relative paths, Paket Install and
        ' the C: target, resolve inside the scratch folder.
        Environment.CurrentDirectory = Kerja
        ' The desktop is pointed into the scratch folder, which is where the tests look for the
        ' desktop shortcut.
        Environment.SetEnvironmentVariable("XDG_DESKTOP_DIR", IO.Path.Combine(Kerja, "Desktop"))
        Try
            Jalankan(Sub()
                         Dim f As WindowsApplication1.fSetup = WindowsApplication1.My.MyProject.Forms.fSetup
                         f.Show()
                         f.Button1.PerformClick()
                         ' The button stays disabled while copying runs.
                         Assert.False(f.Button1.Enabled)
                         Dim Batas As Date = Now.AddSeconds(60)
                         ' The loop pumps messages until the button reads Selesai or 60 seconds
                         ' pass, and the sleep keeps it from spinning.
                         Do Until f.Button1.Text = "Selesai" OrElse Now > Batas
                             Application.DoEvents()
                             Threading.Thread.Sleep(10)
                         Loop
                         ' Label3 shows how far the installer got, 100% after a full run and 40%
                         ' when it stops early.
                         Assert.Equal(Persen, f.Label3.Text)
                         f.Button1.PerformClick()
                         Assert.False(f.Visible)
                     End Sub)
        Finally
            ' The directory is restored even when an assertion fails, so later tests don't resolve
            ' paths in the scratch folder.
            Environment.CurrentDirectory = Asal
        End Try
    End Sub

    <Fact>
    Public Sub SetupMenyalinPaketDanMembuatShortcut()
        IO.Directory.CreateDirectory(IO.Path.Combine(Kerja, "Paket Install"))
        ' Each file holds its own name as content, so a copy can be traced back to its source.
        For Each File As String In {"BraraTia.exe", "db.txt", "BraraTia.mdb", "ADODB.dll", "BraraTia.pdb"}
            IO.File.WriteAllText(IO.Path.Combine(Kerja, "Paket Install", File), File)
        Next
        Pasang()
        Dim Target As String = IO.Path.Combine(Kerja, "C:", "Program Files", "Norrara Laundry")
        ' Four files are expected, without the .pdb, and ordinal sorting keeps the comparison
        ' independent of the culture.
        Assert.Equal({"ADODB.dll", "BraraTia.exe", "BraraTia.mdb", "db.txt"}, IO.Directory.GetFiles(Target).Select(Function(p) IO.Path.GetFileName(p)).OrderBy(Function(n) n, StringComparer.Ordinal))
        Assert.Equal("BraraTia.mdb", IO.File.ReadAllText(IO.Path.Combine(Target, "BraraTia.mdb")))
        For Each Shortcut As String In {IO.Path.Combine(Kerja, "Desktop"), IO.Path.Combine(Kerja, "C:", "ProgramData", "Microsoft", "Windows", "Start Menu", "Programs")}
            ' The shortcut file must name the installed executable's path.
            Assert.Contains("C:\Program Files\Norrara Laundry\BraraTia.exe", IO.File.ReadAllText(IO.Path.Combine(Shortcut, "Norrara Laundry 2.0.lnk")))
        Next
    End Sub

    <Fact>
    Public Sub SetupTanpaPaketMemberiPesanLaluBerhenti()
        ' One answer is queued for the missing-package message.
        Jawab(DialogResult.OK)
        Pasang("40%")
        Assert.Contains("Paket Install", Pesan(0))
        ' GetFiles would throw if the folder were absent, so the folder exists even though nothing
        ' was copied into it.
        Assert.Empty(IO.Directory.GetFiles(IO.Path.Combine(Kerja, "C:", "Program Files", "Norrara Laundry")))
    End Sub

    <Fact>
    Public Sub SetupBerhentiBilaFileTargetTakBisaDitimpa()
        IO.Directory.CreateDirectory(IO.Path.Combine(Kerja, "Paket Install"))
        IO.File.WriteAllText(IO.Path.Combine(Kerja, "Paket Install", "BraraTia.exe"), "BraraTia.exe")
        ' A directory with the executable's name stands in the way, so the file can't be written
        ' there.
        IO.Directory.CreateDirectory(IO.Path.Combine(Kerja, "C:", "Program Files", "Norrara Laundry", "BraraTia.exe"))
        Jawab(DialogResult.OK)
        Pasang("40%")
        Assert.Contains("BraraTia.exe", Pesan(0))
        ' When copying stops, no desktop shortcut is made.
        Assert.False(IO.File.Exists(IO.Path.Combine(Kerja, "Desktop", "Norrara Laundry 2.0.lnk")))
    End Sub
End Class
