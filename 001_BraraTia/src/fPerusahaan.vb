''' <summary>
''' Edits the single company record in the perusahaan table. Each time the form is shown it loads
''' three text columns of the first row into the boxes, and the save button writes the boxes back
''' over that row. Each handler opens its own connection with Koneksi and closes it with
''' PutusKoneksi before it returns.
''' </summary>
Public Class fPerusahaan

    ''' <summary>Shows the one perusahaan row that the receipts read, if there is one.</summary>
    Private Sub fPerusahaan_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Not Visible Then Exit Sub
        ' The boxes are cleared first, so an empty table shows blanks rather than values from an
        ' earlier showing.
        TextBox1.Text = ""
        TextBox2.Text = ""
        TextBox3.Text = ""
        Call Koneksi()
        rs = New ADODB.Recordset
        rs.Open("Select * From perusahaan", cn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        If Not rs.EOF Then
            ' Columns are read by position, 1 to 3, and column 0 is never read or written.
            TextBox1.Text = rs(1).Value
            TextBox2.Text = rs(2).Value
            TextBox3.Text = rs(3).Value
        End If
        Call PutusKoneksi()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Call Koneksi()
        rs = New ADODB.Recordset
        rs.Open("Select * From perusahaan", cn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        ' When a row exists, the first row is overwritten rather than added to, so this form never
        ' adds a second row.
        If rs.EOF Then rs.AddNew()
        rs.Fields(1).Value = TextBox1.Text
        rs.Fields(2).Value = TextBox2.Text
        rs.Fields(3).Value = TextBox3.Text
        rs.Update()
        Call PutusKoneksi()
        MsgBox("Data perusahaan sudah disimpan.", MsgBoxStyle.Information, "Informasi")
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
