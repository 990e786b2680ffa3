Imports System.Reflection

''' <summary>
''' Each test opens a fresh window with PencereAç and drives it through its grids, buttons and
''' menus; Tıkla takes the grid, then the column, then the row, with çift for a double click.
''' </summary>
Public Class PencereTestleri
    Inherits VeritabaniTesti

    <Fact>
    Public Sub Acilista_donem_haftalari_yerler_ve_ogretmenler_yuklenir()
        Using pencere = PencereAç()
            With pencere
                ' The term has seven weeks. Column 0 is the check box, and only the first week
                ' starts ticked, so it is the one loaded.
                Assert.Equal(7, .GridHaftalarDönem.Rows.Count)
                Assert.Equal(True, .GridHaftalarDönem.Rows(0).Cells(0).Value)
                ' Column 2 holds a week's first day; rows are seven days apart, so row 6 is six
                ' weeks after row 0.
                Assert.Equal("27.10.2025", .GridHaftalarDönem.Rows(6).Cells(2).Value)
                Assert.True(.RBTNhafta1.Checked)
                ' Row 0 of the placement grid carries the loaded week's dates, Monday in column 3
                ' through Sunday in column 9.
                Assert.Equal({"15.09.2025", "21.09.2025"}, {.GridNöbetYerleri.Rows(0).Cells(3).Value, .GridNöbetYerleri.Rows(0).Cells(9).Value})
                ' Sütun gives rows 1 to 3 of a day column; an X marks a place closed on that day.
                Assert.Equal({"", "", "X"}, Sütun(pencere, 4))
                Assert.Equal({"Ayşe Yılmaz", "Mehmet Şahin", "Gülşen Öztürk"}, Enumerable.Range(0, 3).Select(Function(i) .GridÖgretmenler.Rows(i).Cells(2).Value).ToArray())
                ' The second teacher's row is coloured like a pinned cell; that teacher is the one
                ' found in a LightCoral slot after placement.
                Assert.Equal(Color.LightCoral, .GridÖgretmenler.Rows(1).DefaultCellStyle.BackColor)
                Assert.Equal({"MY1", "MY2"}, .MenuMüdYrdYerlestir.Items.Cast(Of ToolStripItem).Select(Function(m) m.Text).ToArray())
                Assert.Equal({"CUMA", "", "Ali Erdem"}, Enumerable.Range(1, 3).Select(Function(i) .GridMüdYrd.Rows(4).Cells(i).Value & "").ToArray())
                Assert.Equal({"Zeynep Koç", "Ali Erdem"}, .MenuDegistir.DropDownItems.Cast(Of ToolStripItem).Select(Function(m) m.Text).ToArray())
            End With
        End Using
    End Sub

    <Fact>
    Public Sub Isaretlenen_haftalar_dugmelere_dolar_her_dugme_kendi_haftasini_yukler()
        Using pencere = PencereAç()
            With pencere
                Tıkla(.GridHaftalarDönem, 0, 2)
                Tıkla(.GridHaftalarDönem, 0, 3)
                ' Headers follow the ticked weeks in term order; with three ticked, the fourth
                ' header stays empty.
                Assert.Equal({"1.HAFTA", "3.HAFTA", "4.HAFTA", ""}, Enumerable.Range(0, 4).Select(Function(i) .GridHaftalar.Columns(i).HeaderText).ToArray())
                ' The last filled button is selected and its week loaded; the fourth button has no
                ' week and is disabled.
                Assert.True(.RBTNhafta3.Checked)
                Assert.False(.RBTNhafta4.Enabled)
                Assert.Equal("6.10.2025", .GridNöbetYerleri.Rows(0).Cells(3).Value)
                .RBTNhafta2.Checked = True
                Assert.Equal("29.09.2025", .GridNöbetYerleri.Rows(0).Cells(3).Value)
                Tıkla(.GridHaftalarDönem, 0, 2)
                ' Clicking the third week again unticks it, so the fourth week moves up to the
                ' second header.
                Assert.Equal("4.HAFTA", .GridHaftalar.Columns(1).HeaderText)
                ' A range whose end carries a time of day still ends with its last, partial week.
                .HaftaYükle(#9/17/2025#, #9/23/2025 1:00:00 PM#)
                ' Column 1 is the second week, with its first day in row 0 and its last in row 1.
                ' The midweek start makes the first week short, so the week after it runs Monday
                ' to Tuesday.
                Assert.Equal("22.09.2025-23.09.2025", .GridHaftalar.Rows(0).Cells(1).Value & "-" & .GridHaftalar.Rows(1).Cells(1).Value)
                Assert.True(.RBTNhafta2.Enabled)
            End With
        End Using
    End Sub

    <Fact>
    Public Sub Nobetciler_kayitli_gun_ve_yerlerine_sabitler_renkli_yerlesir()
        Using pencere = PencereAç()
            ' Placement puts each saved teacher back on their day and place, and fills nothing
            ' else.
            pencere.BtnNöbetYerlestir.PerformClick()
            Assert.Equal({"Ayşe Yılmaz", "", ""}, Sütun(pencere, 3))
            Assert.Equal({"", "Mehmet Şahin", "X"}, Sütun(pencere, 4))
            ' The slot of the LightCoral teacher takes the same colour; the other teacher's slot
            ' does not.
            Assert.Equal(Color.LightCoral, pencere.GridNöbetYerleri.Rows(2).Cells(4).Style.BackColor)
            Assert.NotEqual(Color.LightCoral, pencere.GridNöbetYerleri.Rows(1).Cells(3).Style.BackColor)
        End Using
    End Sub

    ''' <summary>
    ''' A teacher picked in the list goes to the double-clicked slot and takes its day and place;
    ''' a second double-click empties the slot and the teacher's duty.
    ''' </summary>
    <Fact>
    Public Sub Cift_tiklama_secilen_ogretmeni_yerlestirir_ve_kaldirir()
        Using pencere = PencereAç()
            With pencere
                Tıkla(.GridÖgretmenler, 2, 2)
                ' Double-clicking column 5, row 3 writes the picked teacher there and copies the
                ' slot's day, place, state and place code into that teacher's columns 3 to 6.
                Tıkla(.GridNöbetYerleri, 5, 3, çift:=True)
                Assert.Equal("Gülşen Öztürk", .GridNöbetYerleri.Rows(3).Cells(5).Value)
                Assert.Equal({"ÇARŞAMBA", "2) KANTİN", "DÖNERLİ", "21"}, Enumerable.Range(3, 4).Select(Function(i) .GridÖgretmenler.Rows(2).Cells(i).Value).ToArray())
                Tıkla(.GridNöbetYerleri, 5, 3, çift:=True)
                Assert.Equal("", .GridNöbetYerleri.Rows(3).Cells(5).Value)
                Assert.Equal("", .GridÖgretmenler.Rows(2).Cells(3).Value)
                ' An emptied slot is no longer pinned.
                .BtnNöbetYerlestir.PerformClick()
                ' After placement, row 2 of column 4 held the pinned teacher.
                Tıkla(.GridNöbetYerleri, 4, 2, çift:=True)
                Assert.NotEqual(Color.LightCoral, .GridNöbetYerleri.Rows(2).Cells(4).Style.BackColor)
            End With
        End Using
    End Sub

    ''' <summary>
    ''' Every day column turns one usable place; closed (X) and pinned (LightCoral) cells keep
    ''' their place, also at either end of a column, and no teacher is lost.
    ''' </summary>
    <Fact>
    Public Sub Asagi_ve_yukari_dondurme_kapali_ve_sabit_yerleri_korur()
        Using pencere = PencereAç()
            With pencere.GridNöbetYerleri
                ' Only rows 1 to 3 are filled, and row 3 of column 4 keeps its X.
                Doldur(pencere, 3, "x", "B", "C")
                Doldur(pencere, 4, "A", "B")
                Doldur(pencere, 5, "D", "E", "P")
                ' Pins the last cell of column 5, so the rotation meets a fixed cell at a column's
                ' end.
                .Rows(3).Cells(5).Style.BackColor = Color.LightCoral
                pencere.BtnAsagi.PerformClick()
                ' In column 3 the lowercase x stays put like an X, so only B and C move and swap;
                ' column 5 swaps D and E around the pinned P. With two movable cells, Yukari
                ' undoes Asagi.
                Assert.Equal({"x", "C", "B"}, Sütun(pencere, 3))
                Assert.Equal({"B", "A", "X"}, Sütun(pencere, 4))
                Assert.Equal({"E", "D", "P"}, Sütun(pencere, 5))
                pencere.BtnYukari.PerformClick()
                Assert.Equal({"x", "B", "C"}, Sütun(pencere, 3))
                Assert.Equal({"A", "B", "X"}, Sütun(pencere, 4))
                Assert.Equal({"D", "E", "P"}, Sütun(pencere, 5))
            End With
        End Using
    End Sub

    <Fact>
    Public Sub Gun_dugmeleri_yalniz_kendi_sutununu_dondurur()
        Using pencere = PencereAç()
            Doldur(pencere, 3, "A", "B", "C")
            Doldur(pencere, 4, "A", "B")
            Doldur(pencere, 5, "x", "F", "G")
            ' Rotates only column 4, the second day; the other columns keep their values.
            pencere.BtnAsagiSAL.PerformClick()
            Assert.Equal({"B", "A", "X"}, Sütun(pencere, 4))
            Assert.Equal({"A", "B", "C"}, Sütun(pencere, 3))
            pencere.BtnYukariCAR.PerformClick()
            ' Moving up in column 5 leaves x in row 1 and swaps F and G; column 4 keeps its
            ' earlier rotation.
            Assert.Equal({"x", "G", "F"}, Sütun(pencere, 5))
            Assert.Equal({"B", "A", "X"}, Sütun(pencere, 4))
        End Using
    End Sub

    <Fact>
    Public Sub Temizle_kapali_yerler_disinda_haftayi_bosaltir()
        Using pencere = PencereAç()
            pencere.BtnNöbetYerlestir.PerformClick()
            pencere.BtnTemizle.PerformClick()
            Assert.Equal({"", "", ""}, Sütun(pencere, 3))
            Assert.Equal({"", "", "X"}, Sütun(pencere, 4))
            ' Clearing also resets the emptied pinned cell's colour to White.
            Assert.Equal(Color.White, pencere.GridNöbetYerleri.Rows(2).Cells(4).Style.BackColor)
        End Using
    End Sub

    ''' <summary>
    ''' BtnKaydet's two saves: the week's duties by date and place, and each teacher's duty; a
    ''' reload of the week brings them back.
    ''' </summary>
    <Fact>
    Public Sub Kaydedilen_hafta_yeniden_yuklenir()
        Using pencere = PencereAç()
            pencere.BtnNöbetYerlestir.PerformClick()
            ' KaydetNöbetler writes one NöbetYeritarih row per filled slot, two here; KaydetÖgrt
            ' writes one Nöbetler row per teacher, three here.
            pencere.KaydetNöbetler()
            pencere.KaydetÖgrt()
            Assert.Equal({"15.09.2025 11 Ayşe Yılmaz", "16.09.2025 12 Mehmet Şahin"}, Satırlar("NöbetYeritarih").Select(Function(s) s("tarih") & " " & s("yerkodu") & " " & s("nöbetci")).OrderBy(Function(s) s).ToArray())
            Assert.Equal(3, Satırlar("Nöbetler").Count)
            ' Emptying the grid and reading the week back restores the names and the pinned colour
            ' from the saved rows.
            pencere.TabloNöbetTemizle()
            pencere.TabloNöbetçiAl()
            Assert.Equal({"Ayşe Yılmaz", "", ""}, Sütun(pencere, 3))
            Assert.Equal(Color.LightCoral, pencere.GridNöbetYerleri.Rows(2).Cells(4).Style.BackColor)
        End Using
    End Sub

    ''' <summary>
    ''' BtnDigerHaftaAktar's copy (its message aside): the week's plan goes into each following
    ''' ticked week, with that week's dates.
    ''' </summary>
    <Fact>
    Public Sub Hafta_sonraki_isaretli_haftalara_aktarilir()
        Using pencere = PencereAç()
            With pencere
                ' Ticks the second and third weeks, so three buttons have weeks.
                Tıkla(.GridHaftalarDönem, 0, 1)
                Tıkla(.GridHaftalarDönem, 0, 2)
                .RBTNhafta1.Checked = True
                .BtnNöbetYerlestir.PerformClick()
                ' plan mirrors the grid's rows and maps day columns 3 to 9 to 0 to 6; row 0, which
                ' holds the dates, stays Nothing.
                Dim plan(.GridNöbetYerleri.Rows.Count - 1, 6) As String
                For satır As Integer = 1 To .GridNöbetYerleri.Rows.Count - 1
                    For gün As Integer = 3 To 9
                        plan(satır, gün - 3) = .GridNöbetYerleri.Rows(satır).Cells(gün).Value & ""
                    Next
                Next
                ' NBTçiler is private, so reflection hands Kaydet2 the plan it copies.
                GetType(Frm6NöbetYeriBelirleme).GetField("NBTçiler", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(pencere, plan)
                .Kaydet2(.RBTNhafta2)
                .Kaydet2(.RBTNhafta3)
                Assert.True(.RBTNhafta3.Checked)
                ' Only the target weeks gain rows, seven and fourteen days after the source week,
                ' which is not saved here.
                Assert.Equal({"22.09.2025", "29.09.2025"}, Satırlar("NöbetYeritarih").Where(Function(s) s("nöbetci") = "Ayşe Yılmaz").Select(Function(s) s("tarih")).OrderBy(Function(s) s).ToArray())
            End With
        End Using
    End Sub

    <Fact>
    Public Sub Sabitle_ve_sabiti_kaldir_ogretmenin_durumunu_kaydeder()
        Using pencere = PencereAç()
            With pencere
                .BtnNöbetYerlestir.PerformClick()
                .GridNöbetYerleri.CurrentCell = .GridNöbetYerleri.Rows(1).Cells(3)
                .SabitleToolStripMenuItem.PerformClick()
                Assert.Equal(Color.LightCoral, .GridNöbetYerleri.Rows(1).Cells(3).Style.BackColor)
                ' Pinning from the menu colours the cell and writes SABİT to teacher 101's ndurum;
                ' unpinning writes DÖNERLİ.
                Assert.Equal("SABİT", Satırlar("Nöbetler").Single(Function(s) s("kod") = "101")("ndurum"))
                .SabitiKaldirToolStripMenuItem.PerformClick()
                ' Unpinning gives the cell back the colour of the row's column 1 cell.
                Assert.Equal(.GridNöbetYerleri.Rows(1).Cells(1).Style.BackColor, .GridNöbetYerleri.Rows(1).Cells(3).Style.BackColor)
                Assert.Equal("DÖNERLİ", Satırlar("Nöbetler").Single(Function(s) s("kod") = "101")("ndurum"))
            End With
        End Using
    End Sub

    ''' <summary>
    ''' BtnDatayaAktar's write (its message aside): each teacher ends with exactly one Nöbetler row
    ''' holding the duty shown in the list.
    ''' </summary>
    <Fact>
    Public Sub Dataya_aktarma_her_ogretmene_tek_satir_yazar()
        Using pencere = PencereAç()
            ' This older row for the same teacher, with another day, must be replaced rather than
            ' kept beside the new one.
            Ekle("Nöbetler", "kod", "101", "adsoyad", "Ayşe Yılmaz", "nöbetgünü", "CUMA")
            With pencere.GridÖgretmenler.Rows(0)
                .Cells(3).Value = "ÇARŞAMBA" : .Cells(4).Value = "2) KANTİN" : .Cells(5).Value = "DÖNERLİ" : .Cells(6).Value = "21"
            End With
            pencere.NöbetleriDatayaAktar()
            Dim nöbetler = Satırlar("Nöbetler")
            Assert.Equal({"101", "102", "103"}, nöbetler.Select(Function(s) s("kod")).OrderBy(Function(s) s).ToArray())
            ' The written row takes its day and place code from the teacher's list cells set
            ' above.
            Assert.Equal("ÇARŞAMBA 21", nöbetler.Where(Function(s) s("kod") = "101").Select(Function(s) s("nöbetgünü") & " " & s("nkodu")).Single())
        End Using
    End Sub

    ''' <summary>
    ''' BU HAFTAYI SİL's calls (after its question): each filled slot's saved duty is deleted by
    ''' its date and place code, other weeks' stay, and the week reloads empty.
    ''' </summary>
    <Fact>
    Public Sub Haftanin_kayitli_nobeti_silinir()
        Using pencere = PencereAç()
            ' A duty one week later must survive the deletion.
            pencere.NöbetYeriTarihKaydet("Ayşe Yılmaz", "22.09.2025", "PAZARTESİ", "11", "1) BAHÇE")
            pencere.BtnNöbetYerlestir.PerformClick()
            pencere.KaydetÖgrt()
            ' Deletion goes by the date in row 0 of column 3 and place code 11, the slot of the
            ' teacher placed in row 1.
            pencere.NöbetYeriTarihSil(pencere.GridNöbetYerleri.Rows(0).Cells(3).Value, "11")
            pencere.TabloNöbetçiAl()
            Assert.Equal({"", "", ""}, Sütun(pencere, 3))
            Assert.Equal({"", "Mehmet Şahin", "X"}, Sütun(pencere, 4))
            ' What remains is the other saved day of this week and the next week's row.
            Assert.Equal({"16.09.2025", "22.09.2025"}, Satırlar("NöbetYeritarih").Select(Function(s) s("tarih")).OrderBy(Function(s) s).ToArray())
        End Using
    End Sub

    ''' <summary>
    ''' An MY menu item fills the week's days from its column; DEĞİŞTİR and SİL change one day;
    ''' BtnKaydet2's save keeps only the filled days under the MY code.
    ''' </summary>
    <Fact>
    Public Sub Mudur_yardimcilari_yerlesir_degisir_ve_kaydedilir()
        Using pencere = PencereAç()
            With pencere
                ' Item 1 is MY2, so the days are filled from that column of GridMüdYrd.
                .MenuMüdYrdYerlestir.Items(1).PerformClick()
                Assert.Equal({"Ali Erdem", "Zeynep Koç", "Ali Erdem"}, Enumerable.Range(0, 3).Select(Function(i) .GridNöbetciMüdYrd.Rows(i).Cells(3).Value).ToArray())
                .GridNöbetciMüdYrd.CurrentCell = .GridNöbetciMüdYrd.Rows(0).Cells(3)
                ' The first DEĞİŞTİR item is the first name listed, and it replaces row 0.
                .MenuDegistir.DropDownItems(0).PerformClick()
                .GridNöbetciMüdYrd.CurrentCell = .GridNöbetciMüdYrd.Rows(1).Cells(3)
                .MenuSil.PerformClick()
                .KaydetMüdYrd()
                ' Takes the rows saved under place code MY, sorted by date; emptied row 1 is
                ' absent, so the first two come from rows 0 and 2.
                Dim kayıtlar = Satırlar("NöbetYeritarih").Where(Function(s) s("yerkodu") = "MY").OrderBy(Function(s) CDate(s("tarih"))).ToList()
                Assert.Equal({"15.09.2025 Zeynep Koç", "17.09.2025 Ali Erdem"}, kayıtlar.Take(2).Select(Function(s) s("tarih") & " " & s("nöbetci")).ToArray())
                Assert.Equal(4, kayıtlar.Count)
                .TabloMüdYrdAl()
                Assert.Equal("", .GridNöbetciMüdYrd.Rows(1).Cells(3).Value)
                Assert.Equal("Zeynep Koç", .GridNöbetciMüdYrd.Rows(0).Cells(3).Value)
            End With
        End Using
    End Sub

    ''' <summary>
    ''' The window's public calls that nothing here calls.
    ''' </summary>
    <Fact>
    Public Sub Yerler_listesi_ilk_mudur_yardimcisi_yerlesimi_ve_gunun_mudur_yardimcisi()
        Using pencere = PencereAç()
            With pencere
                .NöbetYeriAl()
                ' Each GridYerler row holds a place code in column 1 and a place name in column 2.
                Assert.Equal({"11 1) BAHÇE", "12 1) BAHÇE", "21 2) KANTİN"}, Enumerable.Range(0, .GridYerler.Rows.Count).Select(Function(i) .GridYerler.Rows(i).Cells(1).Value & " " & .GridYerler.Rows(i).Cells(2).Value).ToArray())
                .MüdürYrdYerlestir1()
                ' MüdürYrdYerlestir1 fills the days from the MY1 column instead.
                Assert.Equal({"Zeynep Koç", "Ali Erdem", "Zeynep Koç"}, Enumerable.Range(0, 3).Select(Function(i) .GridNöbetciMüdYrd.Rows(i).Cells(3).Value).ToArray())
                Assert.Equal("Ali Erdem", .TekTabloyaMüdYrdAl("SALI"))
                .GridNöbetciMüdYrd.Rows(.GridNöbetciMüdYrd.Rows.Add()).SetValues("8", "22.09.2025", "SALI", "Zeynep Koç")
                ' With one matching row the bare name comes back; with several, each name gets its
                ' date in brackets and they are joined by CrLf.
                Assert.Equal("Ali Erdem (16.09.2025)" & vbCrLf & "Zeynep Koç (22.09.2025)", .TekTabloyaMüdYrdAl("SALI"))
            End With
        End Using
    End Sub

    <Fact>
    Public Sub Boyutlanan_pencerede_ogretmen_paneli_payini_korur_Kapat_kapatir()
        Using pencere = PencereAç()
            pencere.Width = 1254
            ' The teacher panel keeps its share of the width: 440 at a form width of 1254.
            Assert.Equal(440, pencere.GBoxÖgrt.Width)
            pencere.BtnKapat.PerformClick()
            Assert.False(pencere.Visible)
        End Using
    End Sub

    ''' <summary>
    ''' Writes names from row 1 downward in one day column, leaving row 0's date and any rows past
    ''' the names as they were.
    ''' </summary>
    Private Shared Sub Doldur(pencere As Frm6NöbetYeriBelirleme, gün As Integer, ParamArray adlar As String())
        For i As Integer = 0 To adlar.Length - 1
            pencere.GridNöbetYerleri.Rows(i + 1).Cells(gün).Value = adlar(i)
        Next
    End Sub
End Class
