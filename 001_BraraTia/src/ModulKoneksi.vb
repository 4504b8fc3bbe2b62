Module ModulKoneksi
    Public cn As ADODB.Connection
    Public rs As ADODB.Recordset
    Public IdUserAktif As Integer
    Public NmUserAktifLogin As String = ""
    Public AksesMenu As String = ""
    Public FormAktif As String = ""

    ''' <summary>db.txt, next to the program, holds the path of the database.</summary>
    Public ReadOnly FileDbTxt As String = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(ModulKoneksi).Assembly.Location), "db.txt")

    ''' <summary>The database file named in db.txt; a relative path is taken from the program's folder.</summary>
    Public Function PathDatabase() As String
        Return IO.Path.Combine(IO.Path.GetDirectoryName(FileDbTxt), IO.File.ReadAllText(FileDbTxt).Trim())
    End Function

    Public Sub Koneksi()
        cn = New ADODB.Connection
        cn.Open("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & PathDatabase())
    End Sub

    Public Sub PutusKoneksi()
        cn.Close()
    End Sub

    ''' <summary>
    ''' A command on cn whose ? marks take the given values in order.
    ''' </summary>
    Public Function Perintah(ByVal Sql As String, ByVal ParamArray Nilai() As Object) As ADODB.Command
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = cn
        cmd.CommandText = Sql
        For Each v As Object In Nilai
            If TypeOf v Is String Then
                cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(Len(v), 1), v))
            Else
                cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 4, v))
            End If
        Next
        Return cmd
    End Function

    ''' <summary>
    ''' True when a user is logged in and holds an akses row named AksesMenu; otherwise a message
    ''' says why the menu stays shut.
    ''' </summary>
    Private Function CekAkses() As Boolean
        If IdUserAktif = 0 Then
            MsgBox("Anda belum login. Silahkan login terlebih dahulu!", MsgBoxStyle.Information, "Informasi")
            Return False
        End If
        Call Koneksi()
        rs = New ADODB.Recordset
        rs.Open(Perintah("Select count(*) From akses Where id_user=? and akses=?", IdUserAktif, AksesMenu), , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        Dim Boleh As Boolean = rs(0).Value <> 0
        Call PutusKoneksi()
        If Not Boleh Then MsgBox("Anda tidak mempunyai hak akses ke menu " & AksesMenu & "!", MsgBoxStyle.Information, "Informasi")
        Return Boleh
    End Function

    ''' <summary>Opens the form as a dialog.</summary>
    Public Sub ModulAksesMenu(ByVal Form As Form)
        If CekAkses() Then Form.ShowDialog()
    End Sub

    ''' <summary>Opens the form as an MDI child of fUtama.</summary>
    Public Sub ModulAksesMenu2(ByVal Form As Form)
        If Not CekAkses() Then Exit Sub
        Form.MdiParent = fUtama
        Form.Show()
        Form.Activate()
    End Sub
End Module
