' Stand-in for ADO (ADODB) and the Jet engine, which cannot be had here. It keeps the database
' file in SQLite's format and does the real work through Mono.Data.Sqlite, with only the members
' that the laundry program calls. Failures raise a COMException with ADO's numbers.
Imports System.Globalization
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace ADODB
    Public Enum CursorTypeEnum
        adOpenForwardOnly = 0
        adOpenKeyset = 1
        adOpenDynamic = 2
        adOpenStatic = 3
    End Enum

    Public Enum LockTypeEnum
        adLockReadOnly = 1
        adLockPessimistic = 2
        adLockOptimistic = 3
        adLockBatchOptimistic = 4
    End Enum

    Public Enum DataTypeEnum
        adInteger = 3
        adVarChar = 200
        adVarWChar = 202
    End Enum

    Public Enum ParameterDirectionEnum
        adParamInput = 1
    End Enum

    Public Class Connection
        Friend Db As SqliteConnection

        ''' <summary>Opens the file named by the Data Source of a Jet connection string.</summary>
        Public Sub Open(ByVal ConnectionString As String)
            Dim path As String = Regex.Match(ConnectionString, "Data Source=([^;]*)", RegexOptions.IgnoreCase).Groups(1).Value.Trim()
            path = path.Replace("\"c, IO.Path.DirectorySeparatorChar)
            If path = "" OrElse Not IO.File.Exists(path) Then Throw New COMException("Could not find file '" & path & "'.", -2147467259)
            Db = New SqliteConnection("Data Source=" & path)
            Db.Open()
        End Sub

        Public Sub Close()
            If Db IsNot Nothing Then Db.Close()
            Db = Nothing
        End Sub
    End Class

    Public Class Parameter
        Public Name As String
        Public Type As DataTypeEnum
        Public Value As Object
    End Class

    Public Class Parameters
        Friend ReadOnly Items As New List(Of Parameter)

        Public Sub Append(ByVal Item As Parameter)
            Items.Add(Item)
        End Sub
    End Class

    Public Class Command
        Public ActiveConnection As Connection
        Public CommandText As String
        Public ReadOnly Parameters As New Parameters

        ''' <summary>
        ''' Direction and Size are dropped here, whereas ADO keeps both on the new Parameter.
        ''' </summary>
        Public Function CreateParameter(ByVal Name As String, ByVal Type As DataTypeEnum, ByVal Direction As ParameterDirectionEnum, ByVal Size As Integer, ByVal Value As Object) As Parameter
            Return New Parameter With {.Name = Name, .Type = Type, .Value = Value}
        End Function
    End Class

    Public Class Field
        Private ReadOnly Rs As Recordset
        Private ReadOnly Index As Integer

        Friend Sub New(ByVal Rs As Recordset, ByVal Index As Integer)
            Me.Rs = Rs
            Me.Index = Index
        End Sub

        Public Property Value As Object
            Get
                Return Rs.Baris()(Index)
            End Get
            Set(ByVal v As Object)
                Rs.Taruh(Index, v)
            End Set
        End Property
    End Class

    Public Class Fields
        Private ReadOnly Rs As Recordset

        Friend Sub New(ByVal Rs As Recordset)
            Me.Rs = Rs
        End Sub

        ''' <summary>
        ''' Only numeric indexes are taken here, whereas ADO also accepts a field name.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal Index As Integer) As Field
            Get
                Return New Field(Rs, Index)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Rows are read whole when opened. SQL that returns no rows runs when opened. Writes go to
    ''' the one table named after FROM, keyed on its first column.
    ''' </summary>
    Public Class Recordset
        Private Con As Connection
        Private Table As String
        Private ReadOnly Names As New List(Of String)
        Private ReadOnly Types As New List(Of String)
        Private ReadOnly Rows As New List(Of Object())
        Private ReadOnly Dirty As New SortedSet(Of Integer)
        Private Pos As Integer
        Private Baru As Object()

        ''' <summary>
        ''' CursorType, LockType and Options are ignored here, so every recordset can be written.
        ''' ADO refuses writes under adLockReadOnly, which is the default.
        ''' </summary>
        Public Sub Open(ByVal Source As Object, Optional ByVal ActiveConnection As Object = Nothing, Optional ByVal CursorType As CursorTypeEnum = CursorTypeEnum.adOpenForwardOnly, Optional ByVal LockType As LockTypeEnum = LockTypeEnum.adLockReadOnly, Optional ByVal Options As Integer = -1)
            Dim cmd As SqliteCommand
            If TypeOf Source Is Command Then
                Dim c As Command = Source
                Con = c.ActiveConnection
                cmd = New SqliteCommand(Jet(c.CommandText), Con.Db)
                For Each p As Parameter In c.Parameters.Items
                    cmd.Parameters.Add(New SqliteParameter With {.Value = Simpan(p.Value)})
                Next
            Else
                Con = ActiveConnection
                cmd = New SqliteCommand(Jet(Source), Con.Db)
            End If
            Dim m As Match = Regex.Match(cmd.CommandText, "^\s*select\s.*?\sfrom\s+(\w+)\s*(where\s.*|order\s.*)?$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            If m.Success Then Table = m.Groups(1).Value
            Jalankan(Sub()
                         Using r As SqliteDataReader = cmd.ExecuteReader()
                             For i As Integer = 0 To r.FieldCount - 1
                                 Names.Add(r.GetName(i))
                                 Types.Add(If(r.GetDataTypeName(i), "").ToUpperInvariant())
                             Next
                             Do While r.Read()
                                 Dim row(r.FieldCount - 1) As Object
                                 For i As Integer = 0 To r.FieldCount - 1
                                     row(i) = r.GetValue(i)
                                     If TypeOf row(i) Is Long AndAlso Math.Abs(CLng(row(i))) <= Integer.MaxValue Then row(i) = CInt(row(i))
                                 Next
                                 Rows.Add(row)
                             Loop
                         End Using
                     End Sub)
        End Sub

        Public ReadOnly Property Fields As Fields
            Get
                Return New Fields(Me)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal Index As Integer) As Field
            Get
                Return Fields(Index)
            End Get
        End Property

        Public ReadOnly Property EOF As Boolean
            Get
                Return Baru Is Nothing AndAlso Pos >= Rows.Count
            End Get
        End Property

        Public Sub MoveFirst()
            Pos = 0
        End Sub

        Public Sub MoveNext()
            ' Moving past the end only raises Pos here, whereas ADO raises an error when EOF is
            ' already True.
            Pos += 1
        End Sub

        Public Sub AddNew()
            Baru = New Object(Names.Count - 1) {}
            Dirty.Clear()
        End Sub

        ''' <summary>Saves the row being added, or the changed fields of the current row.</summary>
        Public Sub Update()
            If Dirty.Count = 0 Then Exit Sub
            Dim row As Object() = Baris()
            Dim cols As List(Of Integer) = Dirty.ToList()
            Dim cmd As New SqliteCommand("", Con.Db)
            If Baru IsNot Nothing Then
                cmd.CommandText = "INSERT INTO " & Table & " (" & String.Join(",", cols.Select(Function(c) Names(c))) & ") VALUES (" & String.Join(",", cols.Select(Function(c) "?")) & ")"
            Else
                cmd.CommandText = "UPDATE " & Table & " SET " & String.Join(",", cols.Select(Function(c) Names(c) & "=?")) & " WHERE " & Names(0) & "=?"
                cols.Add(0)
            End If
            For Each c As Integer In cols
                cmd.Parameters.Add(New SqliteParameter With {.Value = Simpan(row(c))})
            Next
            Jalankan(Sub() cmd.ExecuteNonQuery())
            If Baru IsNot Nothing Then
                row(0) = CInt(New SqliteCommand("SELECT last_insert_rowid()", Con.Db).ExecuteScalar())
                Rows.Add(row)
                Pos = Rows.Count - 1
                Baru = Nothing
            End If
            Dirty.Clear()
        End Sub

        Public Sub UpdateBatch()
            Update()
        End Sub

        ''' <summary>Deletes the current row at once, as an optimistic lock does.</summary>
        Public Sub Delete()
            ' The deleted row stays in Rows and remains current, so its fields can still be read
            ' here, whereas ADO raises an error when a deleted current record is read.
            Dim cmd As New SqliteCommand("DELETE FROM " & Table & " WHERE " & Names(0) & "=?", Con.Db)
            cmd.Parameters.Add(New SqliteParameter With {.Value = Baris()(0)})
            Jalankan(Sub() cmd.ExecuteNonQuery())
        End Sub

        Friend Function Baris() As Object()
            If Baru IsNot Nothing Then Return Baru
            If EOF Then Throw New COMException("Either BOF or EOF is True, or the current record has been deleted.", -2146825267)
            Return Rows(Pos)
        End Function

        ''' <summary>A value given to a date or number field is read as the running culture reads it.</summary>
        Friend Sub Taruh(ByVal i As Integer, ByVal v As Object)
            Dim t As String = Types(i)
            If v Is Nothing OrElse v Is DBNull.Value Then
                v = DBNull.Value
            ElseIf t.Contains("DATE") OrElse t.Contains("TIME") Then
                v = CDate(v)
            ElseIf t.Contains("INT") Then
                v = CInt(v)
            ElseIf t.Contains("DOUBLE") OrElse t.Contains("REAL") Then
                v = CDbl(v)
            Else
                v = CStr(v)
            End If
            Baris()(i) = v
            Dirty.Add(i)
        End Sub

        Private Shared Sub Jalankan(ByVal kerja As Action)
            Try
                kerja()
            Catch ex As SqliteException
                Throw New COMException(ex.Message, -2147217900)
            End Try
        End Sub

        ''' <summary>Jet's #yyyy/MM/dd hh:mm:ss# literals become the engine's date text.</summary>
        Private Shared Function Jet(ByVal sql As String) As String
            Return Regex.Replace(sql, "#(\d{4})/(\d\d)/(\d\d)([ \d:]*)#", "'$1-$2-$3$4'")
        End Function

        ''' <summary>Dates are kept as text; a time alone sits on Jet's day zero, 30/12/1899.</summary>
        Private Shared Function Simpan(ByVal v As Object) As Object
            If Not TypeOf v Is Date Then Return v
            Dim d As Date = v
            If d.Ticks < TimeSpan.TicksPerDay Then d = New Date(1899, 12, 30).Add(d.TimeOfDay)
            Return d.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
        End Function
    End Class
End Namespace
