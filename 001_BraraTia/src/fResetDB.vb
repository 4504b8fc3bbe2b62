''' <summary>
''' Empties the data tables after one confirmation. For each listed table a DELETE is opened as a
''' recordset on a single connection, in the listed order, and then the form closes.
''' </summary>
Public Class fResetDB

    ''' <summary>After a confirmation the data tables are emptied; users and their access rows stay.</summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If MsgBox("Semua data selain pengguna akan dihapus. Anda yakin?", MsgBoxStyle.YesNo, "Konfirmasi") = MsgBoxResult.No Then Exit Sub
        Call Koneksi()
        ' pengguna and akses are left out of this list, and perusahaan is in it, so the company
        ' record is deleted too.
        For Each Tabel As String In {"kategori", "satuan", "customer", "layanan", "tOrder", "detail_order", "t_ambil", "perusahaan"}
            rs = New ADODB.Recordset
            ' Opening a recordset on a DELETE runs the statement at once, and rs is never read.
            rs.Open("Delete From " & Tabel, cn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        Next
        Call PutusKoneksi()
        MsgBox("Reset database selesai.", MsgBoxStyle.Information, "Informasi")
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
