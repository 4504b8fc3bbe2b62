''' <summary>
''' Creates a user. The three boxes are cleared each time the form is shown. Saving checks the name
''' and the two password entries, counts existing users with that name, and appends a pengguna row
''' only when the count is 0.
''' </summary>
Public Class fTambahUser

    Private Sub fTambahUser_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Not Visible Then Exit Sub
        TextBox1.Text = ""
        TextBox2.Text = ""
        TextBox3.Text = ""
        TextBox1.Focus()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>Adds an active user; the name must be new and the password typed twice alike.</summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Trim(TextBox1.Text) = "" Then MsgBox("Nama pengguna tidak boleh kosong!", MsgBoxStyle.Exclamation, "Perhatian!") : TextBox1.Focus() : Exit Sub
        ' The passwords are compared untrimmed, and two empty entries pass, so a user with a blank
        ' password can be created.
        If TextBox2.Text <> TextBox3.Text Then MsgBox("Password tidak sama!", MsgBoxStyle.Exclamation, "Perhatian!") : TextBox3.Focus() : Exit Sub

        Call Koneksi()
        rs = New ADODB.Recordset
        ' The trimmed name is used for both the check and the insert, so " Ani " collides with an
        ' existing Ani.
        rs.Open(Perintah("Select count(*) From pengguna Where nm_user=?", Trim(TextBox1.Text)), , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        If rs(0).Value <> 0 Then
            Call PutusKoneksi()
            MsgBox("Nama pengguna " & Trim(TextBox1.Text) & " sudah ada!", MsgBoxStyle.Exclamation, "Perhatian!")
            TextBox1.Focus()
            Exit Sub
        End If

        rs = New ADODB.Recordset
        ' The whole table is opened only to get a recordset that AddNew can append to.
        rs.Open("Select * From pengguna", cn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        With rs
            .AddNew()
            ' Fields are set by position: 1 is the name, 2 the password and 3 the status. Column 0
            ' is left for the database to fill.
            .Fields(1).Value = Trim(TextBox1.Text)
            .Fields(2).Value = TextBox2.Text
            .Fields(3).Value = "aktif"
            .Update()
        End With
        Call PutusKoneksi()
        Me.Close()
    End Sub
End Class
