''' <summary>
''' Checks shared routines against the test database: reading the Kurum row into the Kurum fields,
''' saving and looking up duties by date and place through a Frm6NöbetYeriBelirleme, dropping a
''' table and closing the connection, and the day-name, upper-case and Excel version helpers. Each
''' test writes its rows with Ekle or the window and reads them back through Satırlar or the
''' window's lookups.
''' </summary>
Public Class ModulTestleri
    Inherits VeritabaniTesti

    <Fact>
    Public Sub Kurum_satiri_okunur_bos_alanlar_bos_metin_olur()
        ' The field is set beforehand, so the last assertion shows that an empty column overwrites
        ' the old value with an empty string.
        KurumMüdür = "eski"
        Ekle("Kurum", "okuladı", "ATATÜRK LİSESİ", "bastarih", "17.09.2025")
        KurumBilgileriYükleme()
        Assert.Equal("ATATÜRK LİSESİ", KurumOkulAdı)
        Assert.Equal("17.09.2025", KurumBasTarih)
        Assert.Equal("", KurumMüdür)
    End Sub

    ''' <summary>
    ''' A duty saved for a date and place comes back; saving it again for the same person rewrites
    ''' that row instead of adding one.
    ''' </summary>
    <Fact>
    Public Sub Kaydedilen_nobet_geri_okunur_ve_yeniden_kayit_ayni_satiri_gunceller()
        Using pencere As New Frm6NöbetYeriBelirleme
            pencere.NöbetYeriTarihKaydet("Ayşe Yılmaz", "22.09.2025", "PAZARTESİ", "11", "1) BAHÇE")
            Assert.Equal("Ayşe Yılmaz", pencere.NöbetciÖgretmen("22.09.2025", "11"))
            ' Another date with the same place code finds nobody and gives an empty string.
            Assert.Equal("", pencere.NöbetciÖgretmen("23.09.2025", "11"))
            pencere.NöbetYeriTarihKaydet("Ayşe Yılmaz", "22.09.2025", "SALI", "11", "2) KANTİN")
            Dim kayıt = Assert.Single(Satırlar("NöbetYeritarih"))
            Assert.Equal("SALI", kayıt("gün"))
            Assert.Equal("2) KANTİN", kayıt("yeradı"))
        End Using
    End Sub

    ''' <summary>
    ''' The ledger's query takes its date and place through ? parameters and joins every duty of
    ''' that day and place.
    ''' </summary>
    <Fact>
    Public Sub Defter_sorgusu_gunun_ve_yerin_nobetcilerini_birlestirir()
        Using pencere As New Frm6NöbetYeriBelirleme
            pencere.NöbetYeriTarihKaydet("Ayşe Yılmaz", "22.09.2025", "PAZARTESİ", "11", "1) BAHÇE")
            ' The apostrophe would break SQL built by joining text, so this row also checks that
            ' values travel as parameters.
            pencere.NöbetYeriTarihKaydet("Can O'Brien", "22.09.2025", "PAZARTESİ", "12", "1) BAHÇE")
            pencere.NöbetYeriTarihKaydet("Gülşen Öztürk", "23.09.2025", "SALI", "11", "1) BAHÇE")
            Assert.Equal("Ayşe Yılmaz" & vbCrLf & vbCrLf & "Can O'Brien", pencere.NöbetciÖgretmenDefter("22.09.2025", "1) BAHÇE"))
            Assert.Equal("", pencere.NöbetciÖgretmenDefter("22.09.2025", "2) KANTİN"))
        End Using
    End Sub

    <Fact>
    Public Sub TabloSil_tabloyu_kaldirir_BaglantiKapat_baglantiyi_kapatir()
        TabloSil(conn, "nöbetaçıklama")
        Assert.False(TabloKontrol(conn, "nöbetaçıklama"))
        Assert.True(TabloKontrol(conn, "Nöbetler"))
        BaglantıKapat()
        Assert.Null(conn)
    End Sub

    <Fact>
    Public Sub Gun_adlari_Turkce_buyuk_harf_ve_Excel_surumu()
        Assert.Equal("ÇARŞAMBA", GünAdıAl(3))
        ' 1 is Monday, so 3 is Wednesday; 8 lies outside the week and gives an empty string.
        Assert.Equal("", GünAdıAl(8))
        Assert.Equal("ÇARŞAMBA", GünAdıAlUzun("1.10.2025"))
        ' Turkish casing applies: dotted i becomes İ and dotless ı becomes I.
        Assert.Equal("ÇİĞDEM ILIK", TurkceYap("çiğdem ılık"))
        Assert.True(ExcelVersiyonKontrol())
    End Sub
End Class
