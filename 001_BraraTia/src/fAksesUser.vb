''' <summary>
''' Edits which menu names a user may open. Showing the form looks up the user's id by name and
''' ticks the stored access names, and saving replaces that user's rows in akses with the ticked
''' names. CekAkses in ModulKoneksi later counts these rows by user id and name.
''' </summary>
Public Class fAksesUser
    ''' <summary>
    ''' Set by the lookup each time the form is shown and read by the save, so saving targets the
    ''' user last shown.
    ''' </summary>
    Private IdUser As Integer

    ''' <summary>Each time it opens, the boxes show the access rows of the user named in TextBox1.</summary>
    Private Sub fAksesUser_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Not Visible Then Exit Sub
        Call Koneksi()
        rs = New ADODB.Recordset
        rs.Open(Perintah("Select id_user From pengguna Where nm_user=?", TextBox1.Text), , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        IdUser = rs(0).Value

        ' Every box is unticked first, so ticks left from an earlier user do not carry over.
        For i As Integer = 0 To CheckedListBox1.Items.Count - 1
            CheckedListBox1.SetItemChecked(i, False)
        Next
        rs = New ADODB.Recordset
        rs.Open(Perintah("Select akses From akses Where id_user=?", IdUser), , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        Do While Not rs.EOF
            ' Stored names with no matching item in the list are skipped.
            If CheckedListBox1.Items.Contains(rs(0).Value) Then CheckedListBox1.SetItemChecked(CheckedListBox1.Items.IndexOf(rs(0).Value), True)
            rs.MoveNext()
        Loop
        Call PutusKoneksi()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>The user's access rows are replaced by one row for each ticked name.</summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Call Koneksi()
        rs = New ADODB.Recordset
        ' Opening the command runs the delete, so the user's old rows are gone before the new ones
        ' are added.
        rs.Open(Perintah("Delete From akses Where id_user=?", IdUser), , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        rs = New ADODB.Recordset
        rs.Open("Select * From akses", cn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        For Each Akses As String In CheckedListBox1.CheckedItems
            rs.AddNew()
            rs.Fields(1).Value = IdUser
            rs.Fields(2).Value = Akses
            rs.Update()
        Next
        Call PutusKoneksi()
        MsgBox("Hak akses " & TextBox1.Text & " sudah disimpan.", MsgBoxStyle.Information, "Informasi")
        Me.Close()
    End Sub
End Class
