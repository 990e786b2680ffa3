''' <summary>
''' Each report is written beside the program (Application.StartupPath & "\name0.pdf") for week 2,
''' where the saved duties fall inside the term; its text is read back with pdftotext.
''' </summary>
Public Class RaporTestleri
    Inherits VeritabaniTesti

    <Fact>
    Public Sub Tek_tablo_secilen_haftayi_hafta_sonu_olmadan_yazar()
        Using pencere = HaftaHazırla(), seçenekler As New Frm6YazdırTekTablo
            seçenekler.Show()
            seçenekler.Close()
            pencere.TekNöbetTablosuÖgretmenAl()
            pencere.TekNöbetTablosuMüdYrdAl()
            pencere.YazdirTekTablo(seçenekler.SatırYüksekligi, seçenekler.FontSize, seçenekler.HaftaSonuGöster)
            Dim metin As String = RaporOku("nöbettablosu")
            Assert.Contains("Ayşe Yılmaz", metin)
            Assert.Contains("Zeynep Koç", metin)
            Assert.DoesNotContain("CUMARTESİ", metin)
        End Using
    End Sub

    ''' <summary>
    ''' Every ticked week is printed; afterwards the screen shows the week that was selected.
    ''' </summary>
    <Fact>
    Public Sub Tum_haftalar_her_haftanin_tablosunu_ve_aciklamalari_yazar()
        Using pencere = HaftaHazırla()
            Tıkla(pencere.GridHaftalarDönem, 0, 2)
            pencere.RBTNhafta1.Checked = True
            pencere.BtnYazdırTümHaftalar.PerformClick()
            Assert.Equal("22.09.2025", pencere.GridNöbetYerleri.Rows(0).Cells(3).Value)
            Dim metin As String = RaporOku("nöbettablosu-tümhaftalar")
            Assert.Contains("2.HAFTA", metin)
            Assert.Contains("3.HAFTA", metin)
            Assert.Contains("Ayşe Yılmaz", metin)
            Assert.Contains("Nöbet defteri her gün imzalanır.", metin)
            Assert.Contains("Hasan Çelik", metin)
        End Using
    End Sub

    <Fact>
    Public Sub Nobet_defteri_is_gunlerine_sayfa_numarasiyla_yazilir()
        Using pencere = HaftaHazırla()
            pencere.GridTarihAyarı()
            pencere.GridTarihVeriAl()
            pencere.YazdırNöbetDefteri(5, True, True)
            Dim metin As String = RaporOku("nöbetdefteri")
            Assert.Equal(5, metin.Split(ChrW(12)).Count(Function(sayfa) sayfa.Contains("GÜNLÜK NÖBET DEFTERİ")))
            Assert.Contains("Ayşe Yılmaz", metin)
            Assert.Matches("Sayfa No:\s+9", metin)
        End Using
    End Sub

    <Fact>
    Public Sub Imza_sirkusu_her_ogretmeni_ve_mudur_yardimcisini_gorevleriyle_yazar()
        Using pencere = HaftaHazırla()
            pencere.BtnYazİmzaSirküsü.PerformClick()
            Dim metin As String = RaporOku("nöbetimzasirküsü")
            Assert.Contains("22.09.2025 - PAZARTESİ", metin)
            Assert.Contains("Gülşen Öztürk", metin)
            Assert.Contains("Zeynep Koç", metin)
            Assert.DoesNotContain("Hasan Çelik", metin)
        End Using
    End Sub

    ''' <summary>
    ''' The window on week 2 alone, its teachers placed and saved, and its assistant principals
    ''' from MY1 saved.
    ''' </summary>
    Private Shared Function HaftaHazırla() As Frm6NöbetYeriBelirleme
        Dim pencere = PencereAç()
        Tıkla(pencere.GridHaftalarDönem, 0, 1)
        Tıkla(pencere.GridHaftalarDönem, 0, 0)
        pencere.BtnNöbetYerlestir.PerformClick()
        pencere.KaydetÖgrt()
        pencere.MenuMüdYrdYerlestir.Items(0).PerformClick()
        pencere.KaydetMüdYrd()
        Return pencere
    End Function

    ''' <summary>
    ''' The report's text, after which the file is removed. It must hold the school's name.
    ''' </summary>
    Private Shared Function RaporOku(ad As String) As String
        Dim dosya As String = Application.StartupPath & "\" & ad & "0.pdf"
        Try
            Dim okuyucu = System.Diagnostics.Process.Start(New System.Diagnostics.ProcessStartInfo("pdftotext", "-layout """ & dosya & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True, .StandardOutputEncoding = Text.Encoding.UTF8})
            Dim metin As String = okuyucu.StandardOutput.ReadToEnd()
            okuyucu.WaitForExit()
            Assert.Contains("ATATÜRK LİSESİ", metin)
            Return metin
        Finally
            IO.File.Delete(dosya)
        End Try
    End Function
End Class
