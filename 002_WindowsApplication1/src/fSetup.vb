Public Class fSetup

    ''' <summary>
    ''' The button caption doubles as the wizard state, so these Case strings must match the texts
    ''' set in the designer and in Timer1_Tick exactly.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Select Case Button1.Text
            ' Disabling the button stops a second click from restarting the timer while the
            ' install steps run.
            Case "Lanjut" : Timer1.Start() : Label2.Text = "Mempersiapkan file-file ..." : Button1.Enabled = False
            Case "Selesai" : Me.Close()
            Case Else : MsgBox("Error!", MsgBoxStyle.Information, "Informasi")
        End Select

    End Sub

    Private Sub BikinFolder()
        Dim PathFolderBL As String = "C:/Program Files/Norrara Laundry"

        Try
            ' An existing folder counts as success. On failure a message is shown and the steps
            ' stop, leaving only Selesai to close.
            If System.IO.Directory.Exists(PathFolderBL) Then Exit Sub
            System.IO.Directory.CreateDirectory(PathFolderBL)
        Catch ex As Exception
            Timer1.Stop() : Button1.Text = "Selesai" : Button1.Enabled = True
            MsgBox("Proses membuat folder gagal!", MsgBoxStyle.Information, "Informasi")
            Exit Sub
        End Try

    End Sub

    Private Sub KopiFile()

        Dim StrAsal As String
        ' This is a relative path, so it is resolved against the current working directory, not
        ' the install target.
        StrAsal = "Paket Install"
        Dim StrTarget As String
        StrTarget = "C:\Program Files\Norrara Laundry"
        Try
            Dim FilesExe, FilesCfg, FilesMdb, FilesDll As String()
            ' File ekstensi .exe
            FilesExe = System.IO.Directory.GetFiles(StrAsal, "*.exe")
            FilesCfg = System.IO.Directory.GetFiles(StrAsal, "*.txt")
            FilesMdb = System.IO.Directory.GetFiles(StrAsal, "*.mdb")
            FilesDll = System.IO.Directory.GetFiles(StrAsal, "*.dll")
            Dim file As String
            Dim cFile As String
            For Each Pathfile As String In FilesExe   'Karena isisnya banyak file mk gunakan for each
                ' GetFiles returns paths that start with StrAsal. For example, "Paket
                ' Install\BraraTia.exe" minus 13 + 1 characters leaves
                ' "BraraTia.exe".
                file = Pathfile.Substring(StrAsal.Length + 1)  'untuk ambil nama file dari string Path
                ' Overwrite is True, so running setup again replaces the installed files.
                System.IO.File.Copy(System.IO.Path.Combine(StrAsal, file), System.IO.Path.Combine(StrTarget, file), True)
            Next
            For Each Pathfile As String In FilesCfg   'Karena isisnya banyak file mk gunakan for each
                cFile = Pathfile.Substring(StrAsal.Length + 1)  'untuk ambil nama file dari string Path
                System.IO.File.Copy(System.IO.Path.Combine(StrAsal, cFile), System.IO.Path.Combine(StrTarget, cFile), True)
            Next
            For Each Pathfile As String In FilesMdb   'Karena isisnya banyak file mk gunakan for each
                Dim mFile As String
                mFile = Pathfile.Substring(StrAsal.Length + 1)  'untuk ambil nama file dari string Path
                System.IO.File.Copy(System.IO.Path.Combine(StrAsal, mFile), System.IO.Path.Combine(StrTarget, mFile), True)
            Next
            For Each Pathfile As String In FilesDll   'Karena isisnya banyak file mk gunakan for each
                Dim dFile As String
                dFile = Pathfile.Substring(StrAsal.Length + 1)  'untuk ambil nama file dari string Path
                System.IO.File.Copy(System.IO.Path.Combine(StrAsal, dFile), System.IO.Path.Combine(StrTarget, dFile), True)
            Next
        Catch ex As System.Exception
            ' A missing folder, a denied or a locked file stops the steps, and the message says why.
            Timer1.Stop() : Button1.Text = "Selesai" : Button1.Enabled = True
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub BikinShortcut()
        ' The target path must match the folder and exe name that KopiFile copies into.
        Call CreateShortCut("C:\Program Files\Norrara Laundry\BraraTia.exe", Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory), "Norrara Laundry 2.0")

    End Sub

    ''' <summary>
    ''' This uses late-bound COM calls on WScript.Shell, which need Option Strict Off. The Boolean
    ''' result is ignored by both callers.
    ''' </summary>
    Private Function CreateShortCut(ByVal TargetName As String, ByVal ShortCutPath As String, ByVal ShortCutName As String) As Boolean
        Try
            Dim oShell As Object, oLink As Object
            oShell = CreateObject("WScript.Shell")
            oLink = oShell.CreateShortcut(ShortCutPath & "\" & ShortCutName & ".lnk")
            oLink.TargetPath = TargetName
            oLink.WindowStyle = 1
            oLink.Save()
            Return True
        Catch ex As Exception
            MsgBox("Gagal membuat shortcut. Hubungi programmer!", MsgBoxStyle.Information, "Informasi")
            Return False
        End Try
    End Function

    Private Sub BikinStartMenu()
        ' This is the all-users Start Menu, so writing here needs administrator rights.
        Call CreateShortCut("C:\Program Files\Norrara Laundry\BraraTia.exe", "C:\ProgramData\Microsoft\Windows\Start Menu\Programs", "Norrara Laundry 2.0")

    End Sub

    Private Sub fSetup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' The bar starts at 0 and rises by one per tick. Each install step runs on the UI thread when
    ''' the value reaches a multiple of 20.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ProgressBar1.Increment(1)
        Label3.Text = ProgressBar1.Value & "%"
        ' Karena proses installasi ada 5 maka kenaikan 20% untuk 5x loncat
        ' 20, 40, 60, 80, 100 %
        Select Case ProgressBar1.Value
            Case 20 'Membuat folder Norrara Laundry
                Call BikinFolder()
                Label2.Text = "Proses membuat folder ..."
            Case 40 'Memindahkan file ke lokasi target
                Call KopiFile()
                Label2.Text = "Proses memindahkan file ..."
            Case 60 'Membuar shortcut di desktop
                Call BikinShortcut()
                Label2.Text = "Proses membuat shortcut ..."
            Case 80 'Bikin Start Menu
                Call BikinStartMenu()
                Label2.Text = "Proses membuat Start Menu ..."
            Case 100 'proses selesai, aktifkan tombol lanjut/selesai
                Button1.Enabled = True
                Button1.Text = "Selesai"
                Label2.Text = "Proses instalasi Norrara Laundry sudah selesai. " & vbCr & "Silahkan klik tombol Selesai."
        End Select
    End Sub
End Class
