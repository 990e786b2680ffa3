' Holds the program's shared state and helpers for one Jet database. BaglantıAc opens the
' module-wide conn to datanbt.mdb next to the executable, and every other database routine here
' works through that connection. TablolarınKontrolü then creates any missing tables and text
' columns, and KurumBilgileriYükleme copies the kurum table into the Kurum* fields. The recordsets
' rs and rs2 are module-wide and reused, so a routine that reopens one replaces whatever another
' caller was holding in it. The remaining helpers check the Excel version, upper-case Turkish text
' by character code, name weekdays and show a common error box.
Imports System.Data.OleDb
Imports Microsoft.Office.Interop


Module dön_nbt_prg_modül
    Public YöneticiSifre As String
    Public KulAdı As String
    Public KulSifre As String
    Public VTsifre As String


    Public AccYolu As String
    Public AccYoluAnaliz As String
    ''' <summary>
    ''' Shared by every routine here. BaglantıAc replaces it with a new opened connection, and
    ''' BaglantıKapat closes it and sets it to Nothing, so use it only between those two calls.
    ''' </summary>
    Public conn As New ADODB.Connection
    Public ConnA As New ADODB.Connection

    Public rs As New ADODB.Recordset, rs0 As New ADODB.Recordset, rs1 As New ADODB.Recordset, rs2 As New ADODB.Recordset ' ortak kullanım gerekir
    Public TabloAdı As String
    Public KlnAd As String
    Public bClose As Boolean
    Public TblKontrol As Boolean
    Public Sıralama As Boolean

    Public Gri, Sarı, Mavi, Kırmızı, Beyaz As Color
    Public Renk1, Renk2 As Color

    Public KurumKodu As String
    Public Kurumili As String
    Public KurumOkulAdı As String
    Public KurumMüdür As String
    Public KurumBaşlık As String
    Public KurumÖgretimYılı As String
    Public KurumDönem As String
    Public KurumDüzenAdSoyad As String
    Public KurumDüzenÜnvan As String
    Public KurumBasTarih As String
    Public KurumBitTarih As String

    Public BaglantıHatası As Boolean
    Public AlanKontrol As Boolean

    ''' <summary>
    ''' GünAdıAl writes GünAdı as a side effect. GünAdıAlUzun declares its own locals with these
    ''' names and leaves these fields untouched.
    ''' </summary>
    Public GünNo As Integer
    Public GünAdı As String

    ''' <summary>
    ''' Starts a hidden Excel instance only to read its version, then quits it. A version string
    ''' such as "16.0" splits on "." to a major number of 16, which returns True; "15.0" gives 15,
    ''' shows the message and returns False. A missing Excel, a COM failure or an unparsable version
    ''' string all go to the Catch branch and return False.
    ''' </summary>
    Public Function ExcelVersiyonKontrol() As Boolean

        Try
            Dim excelApp As New Excel.Application()
            Dim versiyon As String = excelApp.Version
            excelApp.Quit()

            Dim versiyonNumarasi As Integer = CInt(Split(versiyon, ".")(0))
            Dim guncellemeNumarasi As Integer = CInt(Split(versiyon, ".")(1))

            If versiyonNumarasi < 16 Then
                MsgBox("Yüklü Office sürümü 2016'dan eski. Lütfen Office 2016 veya üstünü yükleyin.", MsgBoxStyle.Critical, "Eski Office Sürümü")
                Return False
            Else
                Return True
            End If

        Catch ex As Exception
            MsgBox("Microsoft Excel yüklü değil veya erişilemiyor." & vbCrLf &
                           "Lütfen Office 2016 veya üstünü yükleyin.",
                           MsgBoxStyle.Critical, "Excel Bulunamadı")
            Return False
        End Try


    End Function

    ''' <summary>
    ''' With FirstDayOfWeek.Monday, Monday is 1 and Sunday is 7. The local GünNo and GünAdı hide
    ''' the module fields, so this function never changes them, unlike GünAdıAl.
    ''' </summary>
    Public Function GünAdıAlUzun(Tarihx As String)
        Dim GünNo As Integer
        ' Tarihx is converted from String to a date first, so its format follows the current
        ' culture's date rules.
        GünNo = Weekday(Tarihx, FirstDayOfWeek.Monday)
        Dim GünAdı As String
        GünAdı = ""
        Select Case GünNo
            Case 1 : GünAdı = "PAZARTESİ"
            Case 2 : GünAdı = "SALI"
            Case 3 : GünAdı = "ÇARŞAMBA"
            Case 4 : GünAdı = "PERŞEMBE"
            Case 5 : GünAdı = "CUMA"
            Case 6 : GünAdı = "CUMARTESİ"
            Case 7 : GünAdı = "PAZAR"
        End Select


        GünAdıAlUzun = GünAdı
        Exit Function

    End Function

    ''' <summary>
    ''' The listed codes are remapped first, and only then are codes 97–122 shifted down by 32, so
    ''' 'a' (97) becomes 'A' (65). Because 105 ('i') is remapped before the shift, it never becomes
    ''' 73; only 253 maps to 73 ('I'). Codes outside all these cases come back unchanged.
    ''' </summary>
    Public Function trkBuyuk(key As Integer) As Integer  '' küçük harfi büyütme
        If key = 231 Then key = 199 'ç
        If key = 254 Then key = 222
        If key = 240 Then key = 208
        If key = 252 Then key = 220
        If key = 253 Then key = 73
        If key = 105 Then key = 221
        If key = 246 Then key = 214 'ö
        If key > 96 And key < 123 Then key = key - 32
        If (key > 64 And key < 91) Or key = 199 Or key = 222 Or key = 208 Or key = 220 Or key = 73 Or key = 221 Or key = 214 Then
        End If
        trkBuyuk = key
    End Function


    ''' <summary>
    ''' Rebuilds the string one character at a time, using Asc and Chr in the system ANSI code page,
    ''' so characters outside that code page cannot survive the round trip. An empty input returns
    ''' "".
    ''' </summary>
    Public Function TurkceYap(Mmetin As String)
        Dim Kmetin As String : Kmetin = ""
        Dim I, Buyut As Integer

        For I = 1 To Len(Mmetin)
            Buyut = 0
            Buyut = trkBuyuk(Asc(Mid(Mmetin, I, 1)))
            Kmetin = Kmetin + Chr(Buyut)
        Next
        TurkceYap = Kmetin
    End Function

    ''' <summary>
    ''' Numbers 1–7 use the same Monday-first order and spellings as GünAdıAlUzun, and these names
    ''' also match the day columns created in NöbetYerleri and NöbetYerleriMüdYrd. Any other number
    ''' returns "".
    ''' </summary>
    Public Function GünAdıAl(intGünno As Integer) As String
        GünAdı = ""
        Select Case intGünno
            Case 1 : GünAdı = "PAZARTESİ"
            Case 2 : GünAdı = "SALI"
            Case 3 : GünAdı = "ÇARŞAMBA"
            Case 4 : GünAdı = "PERŞEMBE"
            Case 5 : GünAdı = "CUMA"
            Case 6 : GünAdı = "CUMARTESİ"
            Case 7 : GünAdı = "PAZAR"
        End Select
        GünAdıAl = GünAdı
    End Function

    ''' <summary>
    ''' The common error box that the On Error handlers in this module pass Err.Number and
    ''' Err.Description to.
    ''' </summary>
    Public Sub Realhata(HataNo, HataAdı)
        MsgBox("HATA OLUŞTU: " & vbCrLf & _
        "Hata kodu: " & HataNo & vbCrLf & _
        "Hata Adı: " & HataAdı, MsgBoxStyle.Critical, "HATA UYARISI")

    End Sub
    ''' <summary>
    ''' Needs conn to be open, so BaglantıAc must run first. Every row overwrites the same fields,
    ''' so after the loop they hold the last row's values. An empty table jumps to label 10 and
    ''' leaves the fields as they were.
    ''' </summary>
    Public Sub KurumBilgileriYükleme()
        On Error GoTo hata
        rs = New ADODB.Recordset
        rs.Open("select * from kurum", conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If rs.EOF = True And rs.BOF = True Then GoTo 10
        rs.MoveFirst()
        Do While rs.EOF = False
            KurumKodu = rs!kurumkodu & ""
            Kurumili = rs!ili & ""
            KurumOkulAdı = rs!okuladı & ""
            KurumMüdür = rs!müdür & ""
            KurumÖgretimYılı = rs!ögretimyılı & ""
            KurumBaşlık = rs!resmibaslık & ""
            KurumDüzenAdSoyad = rs!DüzenAdSoyad & ""
            KurumDüzenÜnvan = rs!Düzenünvan & ""
            KurumBasTarih = rs!bastarih & ""
            KurumBitTarih = rs!bittarih & ""

            rs.MoveNext()
        Loop
10:
        rs.Close()
        rs = Nothing
        Exit Sub
' The recordset is dropped without Close here, and the fields keep whatever values were read
' before the failure.
hata:
        rs = Nothing
        Call Realhata(Err.Number, Err.Description)
    End Sub

    ''' <summary>
    ''' Must run before any other routine that uses conn. The connection string uses the Jet 4.0
    ''' provider with a database password, and the file is looked up in the program's startup
    ''' folder.
    ''' </summary>
    Public Sub BaglantıAc()
        On Error GoTo hata ' Bu kısımda asağıdaki kodlar çalışmadığı takdirde hata kodları çalışacak

        BaglantıHatası = False
        conn = New ADODB.Connection
        YöneticiSifre = "<PASSWORD>"


        VTsifre = "<PASSWORD>"

        AccYolu = Application.StartupPath & "\datanbt.mdb" ' yazılan programın yolu ile birlikte nobet veri tabanının yolu alınmaktadır.
        conn.Open("Provider=Microsoft.Jet.OLEDB.4.0;Jet OLEDB:Database Password= " + VTsifre + " ;Data Source=" + AccYolu)
        conn.CursorLocation = ADODB.CursorLocationEnum.adUseServer ' bağlantı kuruldu sağla

        Exit Sub

hata:
        ' Matching the provider's error text only changes which message is shown. Both branches
        ' set BaglantıHatası, so any failure to open ends the whole program at the End statement.
        If Err.Description = "Geçersiz parola." Then
            MsgBox("Parola geçersiz. Veri tabanı bağlantısı oluşturulamadı. ", vbCritical, "BAĞLANTI HATASI")
            BaglantıHatası = True
        Else
            BaglantıHatası = True
            MsgBox(Err.Description, vbCritical, "HATA")
        End If
        If BaglantıHatası = True Then End

    End Sub

    ''' <summary>
    ''' Leaves conn as Nothing, so calling this a second time, or using conn afterwards, fails until
    ''' BaglantıAc runs again.
    ''' </summary>
    Public Sub BaglantıKapat()
        conn.Close()
        conn = Nothing
    End Sub

    ''' <summary>
    ''' The table name is joined straight into the DROP statement. A failure is reported through
    ''' Realhata rather than thrown.
    ''' </summary>
    Public Function TabloSil(BaglantıAdı As ADODB.Connection, TabloAdı As String)
        On Error GoTo hata
        BaglantıAdı.Execute("Drop TABLE " + TabloAdı)
        Exit Function
hata:
        Call Realhata(Err.Number, Err.Description)
    End Function

    ''' <summary>
    ''' Reads the column list through an empty-filtered SELECT and compares names with VB string
    ''' equality. Adds the column as Text if no name matches. The ALTER COLUMN then runs in every
    ''' case, so an existing column is also converted to nullable Text. There is no error handler,
    ''' so database errors propagate to the caller. Reuses the shared rs2.
    ''' </summary>
    Public Sub KolonKontrolEt_Ekle(ByRef Baglantiadi As ADODB.Connection, TabloAdi As String, KolonAdi As String)

        '' KolonAdi belirt, Eğer tabloda yoksa oluştturur.
        Dim TamSQL As String, SQL_A As String, intI As Integer, BulundumuA As Boolean
        TamSQL = "" : SQL_A = "" : BulundumuA = False
        SQL_A = "select * from " & TabloAdi

        rs2 = New ADODB.Recordset
        rs2.Open(SQL_A, Baglantiadi, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        For intI = 0 To rs2.Fields.Count - 1
            If rs2.Fields(intI).Name = KolonAdi Then
                BulundumuA = True : Exit For
            End If
        Next
        rs2.Close()
        rs2 = Nothing

        If BulundumuA = False Then

            TamSQL = "ALTER TABLE " & TabloAdi & " ADD " & KolonAdi & " Text"
            Baglantiadi.Execute(TamSQL)

        End If
        TamSQL = "ALTER TABLE " & TabloAdi & " ALTER COLUMN " & KolonAdi & " Text NULL"
        Baglantiadi.Execute(TamSQL)

    End Sub

    ''' <summary>
    ''' Each table is created with a single Text column named sıra when missing, and then every
    ''' listed column is added or altered to nullable Text, so running this again on an existing
    ''' database only adjusts columns. It also leaves the module field TabloAdı set to the last
    ''' table, "NöbetYeritarih".
    ''' </summary>
    Public Sub TablolarınKontrolü()
        TabloAdı = "Kurum"
        If TabloKontrol(conn, TabloAdı) = False Then conn.Execute("Create TABLE " + TabloAdı + " (sıra Text)")
        KolonKontrolEt_Ekle(conn, TabloAdı, "kurumkodu")
        KolonKontrolEt_Ekle(conn, TabloAdı, "ili")
        KolonKontrolEt_Ekle(conn, TabloAdı, "okuladı")
        KolonKontrolEt_Ekle(conn, TabloAdı, "müdür")
        KolonKontrolEt_Ekle(conn, TabloAdı, "ögretimyılı")
        KolonKontrolEt_Ekle(conn, TabloAdı, "resmibaslık")
        KolonKontrolEt_Ekle(conn, TabloAdı, "düzenadsoyad")
        KolonKontrolEt_Ekle(conn, TabloAdı, "düzenünvan")
        KolonKontrolEt_Ekle(conn, TabloAdı, "bastarih")
        KolonKontrolEt_Ekle(conn, TabloAdı, "bittarih")

        TabloAdı = "Ögretmenler"
        If TabloKontrol(conn, TabloAdı) = False Then conn.Execute("Create TABLE " + TabloAdı + " (sıra Text)")
        KolonKontrolEt_Ekle(conn, TabloAdı, "kod")
        KolonKontrolEt_Ekle(conn, TabloAdı, "adsoyad")
        KolonKontrolEt_Ekle(conn, TabloAdı, "görev")
        KolonKontrolEt_Ekle(conn, TabloAdı, "kadro")
        KolonKontrolEt_Ekle(conn, TabloAdı, "branş")

        TabloAdı = "nöbetaçıklama"
        If TabloKontrol(conn, TabloAdı) = False Then conn.Execute("Create TABLE " + TabloAdı + " (sıra Text)")
        KolonKontrolEt_Ekle(conn, TabloAdı, "v1")

        TabloAdı = "Nöbetler"
        If TabloKontrol(conn, TabloAdı) = False Then conn.Execute("Create TABLE " + TabloAdı + " (sıra Text)")
        KolonKontrolEt_Ekle(conn, TabloAdı, "kod")
        KolonKontrolEt_Ekle(conn, TabloAdı, "adsoyad")
        KolonKontrolEt_Ekle(conn, TabloAdı, "nöbetgünü")
        KolonKontrolEt_Ekle(conn, TabloAdı, "nyeri")
        KolonKontrolEt_Ekle(conn, TabloAdı, "ndurum")
        KolonKontrolEt_Ekle(conn, TabloAdı, "nkodu")

        TabloAdı = "NöbetYerleri"
        If TabloKontrol(conn, TabloAdı) = False Then conn.Execute("Create TABLE " + TabloAdı + " (sıra Text)")
        KolonKontrolEt_Ekle(conn, TabloAdı, "yeradı")
        KolonKontrolEt_Ekle(conn, TabloAdı, "PAZARTESİ")
        KolonKontrolEt_Ekle(conn, TabloAdı, "SALI")
        KolonKontrolEt_Ekle(conn, TabloAdı, "ÇARŞAMBA")
        KolonKontrolEt_Ekle(conn, TabloAdı, "PERŞEMBE")
        KolonKontrolEt_Ekle(conn, TabloAdı, "CUMA")
        KolonKontrolEt_Ekle(conn, TabloAdı, "CUMARTESİ")
        KolonKontrolEt_Ekle(conn, TabloAdı, "PAZAR")

        TabloAdı = "NöbetYerleriMüdYrd"
        If TabloKontrol(conn, TabloAdı) = False Then conn.Execute("Create TABLE " + TabloAdı + " (sıra Text)")
        KolonKontrolEt_Ekle(conn, TabloAdı, "nöbetci")
        KolonKontrolEt_Ekle(conn, TabloAdı, "PAZARTESİ")
        KolonKontrolEt_Ekle(conn, TabloAdı, "SALI")
        KolonKontrolEt_Ekle(conn, TabloAdı, "ÇARŞAMBA")
        KolonKontrolEt_Ekle(conn, TabloAdı, "PERŞEMBE")
        KolonKontrolEt_Ekle(conn, TabloAdı, "CUMA")
        KolonKontrolEt_Ekle(conn, TabloAdı, "CUMARTESİ")
        KolonKontrolEt_Ekle(conn, TabloAdı, "PAZAR")

        TabloAdı = "NöbetYeritarih"
        If TabloKontrol(conn, TabloAdı) = False Then conn.Execute("Create TABLE " + TabloAdı + " (sıra Text)")
        KolonKontrolEt_Ekle(conn, TabloAdı, "tarih")
        KolonKontrolEt_Ekle(conn, TabloAdı, "gün")
        KolonKontrolEt_Ekle(conn, TabloAdı, "yerkodu")
        KolonKontrolEt_Ekle(conn, TabloAdı, "yeradı")
        KolonKontrolEt_Ekle(conn, TabloAdı, "nöbetci")

    End Sub

    ''' <summary>
    ''' Walks the provider's table schema rowset, which can list system tables and views as well,
    ''' and stops at the first exact TABLE_NAME match. It reuses the shared rs, so calling it while
    ''' another routine is iterating rs replaces that recordset.
    ''' </summary>
    Public Function TabloKontrol(BaglantıAdı As ADODB.Connection, TabloAdı As String) As Boolean
        ' Fonksiyonun geri dönüş değeri atıyor
        TabloKontrol = False
        Dim TabloBulundu As Boolean = False
        rs = BaglantıAdı.OpenSchema(ADODB.SchemaEnum.adSchemaTables)
        Do While rs.EOF = False
            If rs.Fields("TABLE_NAME").Value = TabloAdı Then
                TabloBulundu = True : Exit Do
            End If
            rs.MoveNext()
        Loop
        rs.Close()
        rs = Nothing
        TabloKontrol = TabloBulundu
    End Function


End Module
