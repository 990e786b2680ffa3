' Stand-in for ADODB, the COM library of ADO with the Jet provider behind it, which is not served
' here and needs COM. It holds only the members the program calls and hands the program's SQL to
' SQLite through Mono.Data.Sqlite; the database file stays a file that sqlite3 reads.
Imports System.Collections.Generic
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace ADODB

    Public Enum CursorLocationEnum
        adUseServer = 2
    End Enum

    Public Enum CursorTypeEnum
        adOpenDynamic = 2
    End Enum

    Public Enum LockTypeEnum
        adLockOptimistic = 3
    End Enum

    Public Enum SchemaEnum
        adSchemaTables = 20
    End Enum

    Public Enum DataTypeEnum
        adVarWChar = 202
    End Enum

    Public Enum ParameterDirectionEnum
        adParamInput = 1
    End Enum

    Public Class Connection
        Friend Baglanti As SqliteConnection

        ''' <summary>
        ''' SQLite has no cursors of its own; the setting is kept only as ADO keeps it.
        ''' </summary>
        Public Property CursorLocation As CursorLocationEnum

        ''' <summary>
        ''' Opens the file named by Data Source, a backslash read as the folder separator. The
        ''' password part is left aside, as SQLite has none. A missing file or one that is not a
        ''' database raises an error, as Jet does.
        ''' </summary>
        Public Sub Open(ConnectionString As String)
            Dim dosya As String = ""
            For Each parca As String In ConnectionString.Split(";"c)
                Dim esit As Integer = parca.IndexOf("="c)
                If esit > 0 AndAlso parca.Substring(0, esit).Trim().Equals("Data Source", StringComparison.OrdinalIgnoreCase) Then
                    dosya = parca.Substring(esit + 1).Trim().Replace("\"c, IO.Path.DirectorySeparatorChar)
                End If
            Next
            Baglanti = New SqliteConnection("Data Source=" & dosya & ";FailIfMissing=True")
            Baglanti.Open()
            Using komut As New SqliteCommand("SELECT count(*) FROM sqlite_master", Baglanti)
                komut.ExecuteScalar()
            End Using
        End Sub

        Public Sub Close()
            Baglanti.Close()
        End Sub

        ''' <summary>
        ''' Runs the statement as it is. Jet's "ALTER TABLE t ALTER COLUMN c Text NULL" has no SQLite
        ''' form; every column the program makes is already a nullable text column, so it is taken
        ''' as done.
        ''' </summary>
        Public Sub Execute(CommandText As String)
            If Regex.IsMatch(CommandText, "^\s*ALTER\s+TABLE\s+\S+\s+ALTER\s+COLUMN\s", RegexOptions.IgnoreCase) Then Exit Sub
            Using komut As New SqliteCommand(CommandText, Baglanti)
                komut.ExecuteNonQuery()
            End Using
        End Sub

        ''' <summary>
        ''' The database's tables, one row each, in the field TABLE_NAME.
        ''' </summary>
        Public Function OpenSchema(Schema As SchemaEnum) As Recordset
            Dim kayıtlar As New Recordset
            kayıtlar.Oku(New SqliteCommand("SELECT name AS TABLE_NAME FROM sqlite_master WHERE type='table'", Baglanti), Me)
            Return kayıtlar
        End Function
    End Class

    Public Class Recordset
        Private ReadOnly alanlar As New Fields
        Private ReadOnly satırlar As New List(Of Object())
        Private ReadOnly kimlikler As New List(Of Long)
        Private satırNo As Integer
        Private tablo As String
        Private baglantı As Connection
        Private düzenlenen As Object()
        Private yeni As Boolean

        ''' <summary>
        ''' Source is an SQL string or a Command, whose connection is then used. A SELECT gives its
        ''' rows; any other statement just runs and leaves the recordset empty.
        ''' </summary>
        Public Sub Open(Source As Object, Optional ActiveConnection As Object = Nothing, Optional CursorType As CursorTypeEnum = CursorTypeEnum.adOpenDynamic, Optional LockType As LockTypeEnum = LockTypeEnum.adLockOptimistic)
            If TypeOf Source Is Command Then
                Dim komut As Command = Source
                Dim sqlKomut As New SqliteCommand(komut.CommandText, komut.ActiveConnection.Baglanti)
                For Each parametre As Parameter In komut.Parameters.Liste
                    sqlKomut.Parameters.Add(New SqliteParameter With {.Value = parametre.Value})
                Next
                Oku(sqlKomut, komut.ActiveConnection)
            Else
                Dim bagli As Connection = ActiveConnection
                Oku(New SqliteCommand(CStr(Source), bagli.Baglanti), bagli)
            End If
        End Sub

        ''' <summary>
        ''' Reads every row at once. "Select * from table ..." also reads each row's rowid, so that
        ''' a changed row can be written back.
        ''' </summary>
        Friend Sub Oku(komut As SqliteCommand, bagli As Connection)
            baglantı = bagli
            Dim tablodan As Match = Regex.Match(komut.CommandText, "^\s*select\s+\*\s+from\s+(\S+)(.*)$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            Dim ilkAlan As Integer = 0
            If tablodan.Success Then
                tablo = tablodan.Groups(1).Value
                komut.CommandText = "SELECT rowid, * FROM " & tablo & tablodan.Groups(2).Value
                ilkAlan = 1
            End If
            Using okuyucu As SqliteDataReader = komut.ExecuteReader()
                For i As Integer = ilkAlan To okuyucu.FieldCount - 1
                    alanlar.Liste.Add(New Field(Me, i - ilkAlan, okuyucu.GetName(i)))
                Next
                Do While okuyucu.Read()
                    Dim satır(alanlar.Liste.Count - 1) As Object
                    For i As Integer = 0 To satır.Length - 1
                        satır(i) = okuyucu.GetValue(i + ilkAlan)
                    Next
                    satırlar.Add(satır)
                    If ilkAlan = 1 Then kimlikler.Add(okuyucu.GetInt64(0))
                Loop
            End Using
            komut.Dispose()
            satırNo = 0
        End Sub

        Public ReadOnly Property Fields As Fields
            Get
                Return alanlar
            End Get
        End Property

        ''' <summary>
        ''' The default member behind rs!name: the value of that field in the current row.
        ''' </summary>
        Default Public ReadOnly Property Collect(Index As Object) As Object
            Get
                Return alanlar(Index).Value
            End Get
        End Property

        Public ReadOnly Property EOF As Boolean
            Get
                Return düzenlenen Is Nothing AndAlso satırNo >= satırlar.Count
            End Get
        End Property

        Public ReadOnly Property BOF As Boolean
            Get
                Return düzenlenen Is Nothing AndAlso satırlar.Count = 0
            End Get
        End Property

        Public Sub MoveFirst()
            satırNo = 0
        End Sub

        Public Sub MoveNext()
            satırNo += 1
        End Sub

        Public Sub Close()
            satırlar.Clear()
            kimlikler.Clear()
        End Sub

        ''' <summary>
        ''' Starts a new row of Nulls; Update inserts it.
        ''' </summary>
        Public Sub AddNew()
            düzenlenen = New Object(alanlar.Liste.Count - 1) {}
            For i As Integer = 0 To düzenlenen.Length - 1
                düzenlenen(i) = DBNull.Value
            Next
            yeni = True
        End Sub

        ''' <summary>
        ''' Inserts the row started by AddNew, or writes the changed values of the current row back
        ''' to that same row.
        ''' </summary>
        Public Sub Update()
            If düzenlenen Is Nothing Then Exit Sub
            Dim adlar As New List(Of String)
            Using komut As New SqliteCommand(baglantı.Baglanti)
                For i As Integer = 0 To düzenlenen.Length - 1
                    adlar.Add("""" & alanlar.Liste(i).Name & """")
                    komut.Parameters.Add(New SqliteParameter With {.Value = düzenlenen(i)})
                Next
                If yeni Then
                    komut.CommandText = "INSERT INTO " & tablo & " (" & String.Join(", ", adlar) & ") VALUES (" & String.Join(", ", adlar.ConvertAll(Function(ad) "?")) & ")"
                    komut.ExecuteNonQuery()
                    satırlar.Add(düzenlenen)
                    komut.CommandText = "SELECT last_insert_rowid()"
                    kimlikler.Add(CLng(komut.ExecuteScalar()))
                    satırNo = satırlar.Count - 1
                Else
                    komut.CommandText = "UPDATE " & tablo & " SET " & String.Join(", ", adlar.ConvertAll(Function(ad) ad & " = ?")) & " WHERE rowid = ?"
                    komut.Parameters.Add(New SqliteParameter With {.Value = kimlikler(satırNo)})
                    komut.ExecuteNonQuery()
                    satırlar(satırNo) = düzenlenen
                End If
            End Using
            düzenlenen = Nothing
            yeni = False
        End Sub

        Friend Function DegerAl(alanNo As Integer) As Object
            If düzenlenen IsNot Nothing Then Return düzenlenen(alanNo)
            Return satırlar(satırNo)(alanNo)
        End Function

        Friend Sub DegerYaz(alanNo As Integer, deger As Object)
            If düzenlenen Is Nothing Then düzenlenen = CType(satırlar(satırNo).Clone(), Object())
            düzenlenen(alanNo) = If(deger, DBNull.Value)
        End Sub
    End Class

    Public Class Fields
        Friend ReadOnly Liste As New List(Of Field)

        Public ReadOnly Property Count As Integer
            Get
                Return Liste.Count
            End Get
        End Property

        ''' <summary>
        ''' A field by its position, or by its name matched without regard to case, as ADO does.
        ''' </summary>
        Default Public ReadOnly Property Item(Index As Object) As Field
            Get
                If TypeOf Index Is String Then
                    For Each alan As Field In Liste
                        If String.Equals(alan.Name, Index, StringComparison.OrdinalIgnoreCase) Then Return alan
                    Next
                    Throw New ArgumentException("Item cannot be found in the collection corresponding to the requested name or ordinal.")
                End If
                Return Liste(CInt(Index))
            End Get
        End Property
    End Class

    Public Class Field
        Private ReadOnly kayıtlar As Recordset
        Private ReadOnly alanNo As Integer

        Friend Sub New(kayıtlar As Recordset, alanNo As Integer, ad As String)
            Me.kayıtlar = kayıtlar
            Me.alanNo = alanNo
            Name = ad
        End Sub

        Public ReadOnly Property Name As String

        ''' <summary>
        ''' A Null reads as DBNull.Value.
        ''' </summary>
        Public Property Value As Object
            Get
                Return kayıtlar.DegerAl(alanNo)
            End Get
            Set(value As Object)
                kayıtlar.DegerYaz(alanNo, value)
            End Set
        End Property
    End Class

    Public Class Command
        Public Property ActiveConnection As Connection
        Public Property CommandText As String
        Public ReadOnly Property Parameters As New Parameters

        Public Function CreateParameter(Name As String, Type As DataTypeEnum, Direction As ParameterDirectionEnum, Size As Integer, Value As Object) As Parameter
            Return New Parameter With {.Value = Value}
        End Function
    End Class

    ''' <summary>
    ''' The values for the command's ? placeholders, in order.
    ''' </summary>
    Public Class Parameters
        Friend ReadOnly Liste As New List(Of Parameter)

        Public Sub Append(Parametre As Parameter)
            Liste.Add(Parametre)
        End Sub
    End Class

    Public Class Parameter
        Friend Value As Object
    End Class

End Namespace
