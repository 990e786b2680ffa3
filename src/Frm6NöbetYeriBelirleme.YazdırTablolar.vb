' Builds printable duty rosters as PDF files from the form's grids with iTextSharp and opens each
' finished file in the system's default viewer. YazdirTekTablo writes one landscape page set from
' GridNöbetTablosu and keeps its document and fonts in local variables. YazdirTümHaftalar writes a
' portrait report with one teacher table and one deputy-principal row for each week checked in
' GridHaftalarDönem. For that report it first sets the form-level raporum and font fields, which
' TümHaftaTabloEkleÖgrt and TümHaftaTabloEkleMüdYrd then add to. Both reports end with an
' explanation text that NöbetAciklamaAl reads through the shared ADODB rs and conn fields,
' followed by a signature block.
Imports System.Data.Odbc
Imports System.Data.OleDb
Imports System.IO
Imports ADODB
Imports System.Security.Cryptography
Imports System.DateTime
Imports System.Globalization.CultureInfo
Imports iTextSharp
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.html
Imports iTextSharp.xmp
Imports System.Diagnostics

Partial Public Class Frm6NöbetYeriBelirleme
    Inherits System.Windows.Forms.Form



    'TEK TABLOYA MÜDÜRYRD ALMA
    'NÖBETÇİ MÜDÜR YARDIMCILARINI ALMA METODU
    Public Function TekTabloyaMüdYrdAl(ByVal xNbtGünü As String)

        ' Declared as Object with no As clause on the function, so the caller gets either the
        ' empty string or the built text.
        Dim Sonuc As Object = ""
        ' Seven slots, indices 0 to 6. cells2 holds the column 3 names and cells4 the column 1
        ' values of the same matching rows, kept in step by AltDeg.
        Dim cells2() As String = New String(6) {}
        Dim cells4() As String = New String(6) {}

        ' Index of the next free slot. It advances only when a row is stored, so filled slots are
        ' always contiguous from 0.
        Dim AltDeg As Integer = 0
        With GridNöbetciMüdYrd

            For I = 0 To .Rows.Count - 1

                ' A row is taken only when its column 2 equals the requested day and its column 3
                ' is not blank. Blank names therefore never occupy a slot.
                Select Case .Rows(I).Cells(2).Value
                    Case xNbtGünü
                        If .Rows(I).Cells(3).Value & "" <> "" Then
                            cells4(AltDeg) = .Rows(I).Cells(1).Value.ToString
                            cells2(AltDeg) = .Rows(I).Cells(3).Value.ToString
                            AltDeg += 1
                        End If
                End Select

            Next

        End With

        Dim Start As Boolean = True

        'AYRI AYRI NÖBETÇİ MÜDÜR YRD VAR MI? BU KOŞUL ÇOK AYRI NÖBET YERLERİ OLMASI DURUMU İÇİN
        'BÖYLECE ÖNCE AYRI MÜDÜR YRD VEYA 1 TEK VAR MI ONU SORAR.
        If String.IsNullOrEmpty(cells2(0)) Then
            ' Slots fill from 0, so an empty first slot means no row matched at all. The Else
            ' branch then finds nothing to join and the result stays "".
            Start = False
        Else

            For I As Integer = 1 To cells2.Length - 1
                ' In Visual Basic, comparing a string with Nothing treats Nothing as "", so
                ' unfilled slots are skipped rather than counted as a different name.
                If cells2(I) <> Nothing Then
                    If cells2(I) <> cells2(0) Then
                        Start = False
                        Exit For
                    End If
                End If
            Next

        End If

        ' Example: Monday rows (01.10, Ali) and (08.10, Ali) give just "Ali". Rows (01.10, Ali)
        ' and (08.10, Veli) fail the equality test and fall to the Else branch.
        If Start = True Then

            Sonuc = cells2(0) 'DİZİNİN İLK ELEMANINI ATADIK DİĞER ELEMANLAR BUNA EŞİT OLMALI.

        Else
            ' Both arrays have seven slots, so the loop walks every slot and skips the unfilled
            ' ones.
            Dim length As Integer = Math.Min(cells2.Length, cells4.Length)

            For I As Integer = 0 To length - 1
                Dim val1 As String = cells2(I) & ""
                Dim val2 As String = cells4(I) & ""

                If val1 = "" AndAlso val2 = "" Then
                    Continue For
                End If

                If Sonuc = "" Then
                    ' Each line reads "name (column 1 value)". The second example above gives "Ali
                    ' (01.10)", a line break, then "Veli (08.10)".
                    Sonuc = val1 & " (" & val2 & ")"
                Else
                    Sonuc = Sonuc & vbCrLf & val1 & " (" & val2 & ")"
                End If
            Next
        End If

        Return Sonuc

    End Function


    ''' <summary>
    ''' xSatırYüksekligi is the minimum height of each data row and xFontSize is the body font size;
    ''' the bold font is one point larger. When xHaftaSonu is True, the last two grid columns are
    ''' left out.
    ''' </summary>
    Public Sub YazdirTekTablo(ByVal xSatırYüksekligi As Integer, ByVal xFontSize As Integer, ByVal xHaftaSonu As Boolean)

        Dim I = 0
        Dim RpDsyAdı As String = "nöbettablosu"
        Dim DsyGzm As String


        ' Picks the output name nöbettablosuN.pdf, starting at N = 0. An existing file is deleted.
        ' Any exception on the way, such as a file held open by a viewer, moves on to the next N.
        ' The loop ends at the first name that did not exist or could be deleted.
        Do
        DsyGzm = Application.StartupPath & "\" & RpDsyAdı & I & ".pdf"

            Try

                If File.Exists(DsyGzm) Then

                    File.Delete(DsyGzm)

                End If

                Exit Do

            Catch ex As Exception
                I = I + 1
            End Try
        Loop

        ' Called before any cell reads KurumOkulAdı or KurumMüdür.
        KurumBilgileriYükleme()

        ' Grid column 0 is never printed; output columns are 1 to LastC. With 9 grid columns,
        ' columns 1 to 8 print, or 1 to 6 when xHaftaSonu is True.
        Dim LastC As Integer = GridNöbetTablosu.ColumnCount - 1


        If xHaftaSonu = True Then


            LastC = GridNöbetTablosu.ColumnCount - 3

        End If

        ' Landscape A4 with 20-point margins on every side.
        Dim raporum = New Document(PageSize.A4.Rotate(), 20, 20, 20, 20)

        ' The writer has to be attached before the document is opened, or nothing is written to
        ' the file.
        PdfWriter.GetInstance(raporum, New FileStream(DsyGzm, FileMode.OpenOrCreate))

        '########################################################################
        '########################################################################
        '########################################################################
        'KURUM ADI EKLEME

        'TABLOYU OLUŞTUR
        Dim tableKurumAdı = New PdfPTable(4) With {
            .SpacingAfter = 4
        }
        ' With LockedWidth set, iText uses this absolute usable page width instead of a
        ' percentage.
        tableKurumAdı.TotalWidth = raporum.PageSize.Width - raporum.LeftMargin - raporum.RightMargin

        tableKurumAdı.LockedWidth = True

        'SÜTUN GENİŞLİKLERİ 
        Dim widths() As Single = {2.0F, 16.0F, 3.0F, 5.0F}

        'GENİŞLİKLERİ TABLOYA ATADIK.
        tableKurumAdı.SetWidths(widths)

        'KONTROLLER
        Dim RBG As Double = xSatırYüksekligi
        Dim FontS As Double = xFontSize

        ' Identity-H encoding with embedding (the True argument) lets Turkish characters such as
        ' İ, Ş and Ğ render in the PDF.
        Dim tahoma = BaseFont.CreateFont("C:\windows\fonts\tahoma.ttf", BaseFont.IDENTITY_H, True)

        Dim font16b = New Font(tahoma, 16, iTextSharp.text.Font.BOLD)
        Dim font8 = New Font(tahoma, 10, iTextSharp.text.Font.NORMAL)
        Dim font8b = New Font(tahoma, 10, iTextSharp.text.Font.BOLD)
        Dim fontN = New Font(tahoma, FontS, iTextSharp.text.Font.NORMAL)
        Dim fontB = New Font(tahoma, FontS + 1, iTextSharp.text.Font.BOLD)


        '########################################################################
        '########################################################################
        '########################################################################
        'BAŞLIK 
        Dim Str As String = ""

        Dim cell As PdfPCell

        'TABLO AYARLARI
        'BAŞLIK EKLENİR

        cell = New PdfPCell(New Phrase("N Ö B E T Ç İ   Ö Ğ R E T M E N L E R   T A B L O S U", font16b))
        cell.VerticalAlignment = Element.ALIGN_MIDDLE
        cell.HorizontalAlignment = Element.ALIGN_CENTER
        ' Spans all four columns, so the title takes a full row by itself.
        cell.Colspan = 4
        cell.MinimumHeight = 40

        cell.Border = PdfPCell.NO_BORDER
        tableKurumAdı.AddCell(cell)


        cell = New PdfPCell(New Phrase("Kurum: ", font8))

        cell.VerticalAlignment = Element.ALIGN_MIDDLE

        cell.Border = PdfPCell.NO_BORDER

        ' Together with the next cell's Rowspan, the left two columns cover three rows. The three
        ' label/value pairs (start date, end date, week count) then stack in columns 3 and 4.
        cell.Rowspan = 3
        tableKurumAdı.AddCell(cell)

        cell = New PdfPCell(New Phrase(KurumOkulAdı, font8b))

        cell.VerticalAlignment = Element.ALIGN_MIDDLE

        cell.Border = PdfPCell.NO_BORDER

        cell.Rowspan = 3
        tableKurumAdı.AddCell(cell)

        cell = New PdfPCell(New Phrase("Başlama Tarihi: ", font8))

        cell.VerticalAlignment = Element.ALIGN_MIDDLE

        cell.Border = PdfPCell.NO_BORDER

        tableKurumAdı.AddCell(cell)

        ' The start date is read from row 0, column 0 of GridHaftalar.
        Dim BaşlamaTarihi = GridHaftalar.Rows(0).Cells(0).Value.ToString


        cell = New PdfPCell(New Phrase(BaşlamaTarihi, font8b))

        cell.VerticalAlignment = Element.ALIGN_MIDDLE

        cell.Border = PdfPCell.NO_BORDER


        tableKurumAdı.AddCell(cell)

        cell = New PdfPCell(New Phrase("Bitiş Tarihi: ", font8))

        cell.VerticalAlignment = Element.ALIGN_MIDDLE

        cell.Border = PdfPCell.NO_BORDER

        tableKurumAdı.AddCell(cell)

        'GRİDDEKİ BOŞ OLMAYANLARIN SAYAR.
        Dim BitişTarihi = ""
        Dim SutunSayısı = 0
        ' Only columns with a header are counted. The end date comes from row 1 of the last such
        ' column, so GridHaftalar needs at least two rows. With six titled columns, the week count
        ' is 6.
        With GridHaftalar
            For I = 0 To .ColumnCount - 1

                If .Columns(I).HeaderText = "" Then
                Else
                    BitişTarihi = .Rows(1).Cells(I).Value.ToString
                    SutunSayısı = SutunSayısı + 1

                End If

            Next
        End With


        cell = New PdfPCell(New Phrase(BitişTarihi, font8b))

        cell.VerticalAlignment = Element.ALIGN_MIDDLE

        cell.Border = PdfPCell.NO_BORDER


        tableKurumAdı.AddCell(cell)

        cell = New PdfPCell(New Phrase("Hafta Sayısı: ", font8))

        cell.VerticalAlignment = Element.ALIGN_MIDDLE

        cell.Border = PdfPCell.NO_BORDER

        tableKurumAdı.AddCell(cell)


        ' The integer week count is converted to text implicitly by the Phrase constructor.
        cell = New PdfPCell(New Phrase(SutunSayısı, font8b))

        cell.VerticalAlignment = Element.ALIGN_MIDDLE

        cell.Border = PdfPCell.NO_BORDER


        tableKurumAdı.AddCell(cell)

        If Not raporum.IsOpen Then
            ' Opened only after the writer is attached and before the first Add.
            raporum.Open()
        End If

        raporum.Add(tableKurumAdı)

        '########################################################################
        '########################################################################
        '########################################################################

        Dim tablex2 = New PdfPTable(LastC) With {.WidthPercentage = 100}

        tablex2.SpacingAfter = 1
        tablex2.TotalWidth = raporum.PageSize.Width - raporum.LeftMargin - raporum.RightMargin

        tablex2.LockedWidth = True

        ' Example: LastC 8 gives widths {5,4,4,4,4,4,4,4}. The first printed column, grid column
        ' 1, is relatively wider.
        Dim Widths2(LastC - 1) As Integer

        For I = 0 To LastC - 1

            If I = 0 Then
                Widths2(I) = 5
            Else
                Widths2(I) = 4
            End If

        Next

        tablex2.SetWidths(Widths2)


        'BAŞLIK EKLE
        With GridNöbetTablosu
            ' The header row lives in its own table and is added once, so it appears only above
            ' the start of the data.
            For K = 1 To LastC

                Str = .Columns(K).HeaderText & ""

                cell = New PdfPCell(New Phrase(Str, fontB))
                cell.HorizontalAlignment = Element.ALIGN_CENTER
                cell.VerticalAlignment = Element.ALIGN_MIDDLE
                cell.MinimumHeight = 30
                cell.BorderWidth = 0.2
                tablex2.AddCell(cell)
            Next

        End With

        raporum.Add(tablex2)

        'LOOP

        Dim table = New PdfPTable(LastC) With {.TotalWidth = raporum.PageSize.Width - raporum.LeftMargin - raporum.RightMargin}

        table.LockedWidth = True

        table.SpacingAfter = 1

        ' The same width array as the header table keeps the data columns aligned under their
        ' headings.
        table.SetWidths(Widths2)

        With GridNöbetTablosu

            'DEĞERLERİ AT
            For I = 0 To .Rows.Count - 1

                'TABLODAKİ SÜTUNLARI EKLE.


                For K = 1 To LastC
                    ' Appending "" turns a Nothing cell value into an empty string.
                    Str = .Rows(I).Cells(K).Value & ""

                    If K = 1 Then
                        ' Grid column 1 is printed bold and left-aligned; all other columns are
                        ' centred in the normal font.
                        cell = New PdfPCell(New Phrase(Str, fontB))
                        cell.HorizontalAlignment = Element.ALIGN_LEFT
                    Else
                        cell = New PdfPCell(New Phrase(Str, fontN))
                        cell.HorizontalAlignment = Element.ALIGN_CENTER

                    End If

                    ' Every data cell is at least the caller's row height, so rows stay uniform
                    ' unless their text needs more space.
                    cell.MinimumHeight = RBG
                    cell.VerticalAlignment = Element.ALIGN_MIDDLE
                    cell.BorderWidth = 0.2
                    table.AddCell(cell)

                Next

            Next

            ' Each grid row adds exactly LastC cells, so every PDF row is complete when the table
            ' is added.
            raporum.Add(table)

        End With


        'NÖBET AÇIKLAMARI
        Dim tableAçıklama = New PdfPTable(2) With {
            .HorizontalAlignment = Element.ALIGN_LEFT,
            .WidthPercentage = 100,
            .SpacingBefore = 10,
            .SpacingAfter = 10
        }
        tableAçıklama.TotalWidth = raporum.PageSize.Width - raporum.LeftMargin - raporum.RightMargin

        tableAçıklama.LockedWidth = True

        'SÜTUN GENİŞLİKLERİ 
        Dim widths5() As Single = {12.0F, 3.0F}

        'GENİŞLİKLERİ TABLOYA ATADIK.
        tableAçıklama.SetWidths(widths5)

        'METİNLER
        Str = "AÇIKLAMALAR"
        ' The heading spans both columns. The next two cells put the explanation text on the left
        ' (12 parts) and the signature block on the right (3 parts).
        cell = New PdfPCell(New Phrase(Str, font8b))
        cell.MinimumHeight = 10
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        cell.VerticalAlignment = Element.ALIGN_MIDDLE
        cell.Border = PdfPCell.NO_BORDER
        cell.Colspan = 2

        tableAçıklama.AddCell(cell)

        ' The database explanations become one left-aligned cell.
        Str = NöbetAciklamaAl()
        cell = New PdfPCell(New Phrase(Str, fontN))
        cell.MinimumHeight = 10
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        cell.VerticalAlignment = Element.ALIGN_MIDDLE
        cell.Border = PdfPCell.NO_BORDER

        tableAçıklama.AddCell(cell)

        ' A blank date line, then the principal's name, then the title, stacked by line breaks.
        Str = "....../....../20......" & vbCrLf & KurumMüdür & vbCrLf & "Okul Müdürü"

        cell = New PdfPCell(New Phrase(Str, fontB))
        cell.MinimumHeight = 12
        cell.HorizontalAlignment = Element.ALIGN_CENTER
        cell.VerticalAlignment = Element.ALIGN_MIDDLE
        cell.Border = PdfPCell.NO_BORDER

        tableAçıklama.AddCell(cell)

        'TABLOYU RAPORA EKLİYORUM

        raporum.Add(tableAçıklama)

        '########################################################################
        '# RAPORLAMA AYARLARI YAPILIYOR ##########################################

        raporum.Close()

        ' Close flushes and finishes the file first. Process.Start then opens the path with
        ' whichever program is associated with .pdf.
        Process.Start(DsyGzm)

    End Sub

    'NÖBET AÇIKLAMALARINI VERİ TABANINDAN ÇEKİYOR.
    Public Function NöbetAciklamaAl() As String
        ' Built line by line and returned through the function name at the end.
        Dim Deger = ""
        NöbetAciklamaAl = ""

        'YENİBİR RECORDOBJECT NESNESİ OLŞTUR

        rs = New ADODB.Recordset
        Dim SQLString As String = "Select * from nöbetaçıklama"

        ' rs and conn are form-level fields. rs is replaced here and set to Nothing afterwards, so
        ' it holds no open recordset between calls.
        rs.Open(SQLString, conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        If rs.EOF() = True And rs.EOF() = True Then

        Else
            rs.MoveFirst()

            While rs.EOF() <> True
                ' Each row adds a line break, then "sıra) v1". Rows 1 and 2 give vbCrLf "1) text",
                ' vbCrLf "2) text", so a non-empty result begins with a line break. An empty table
                ' returns "".
                Deger = Deger & vbCrLf & rs.Fields("sıra").Value & ") " & rs.Fields("v1").Value & ""

                rs.MoveNext()

            End While

        End If

        rs.Close()
        rs = Nothing

        NöbetAciklamaAl = Deger

    End Function


#Region "TÜM HAFTALAR"

    ''' <summary>
    ''' The button simply starts the all-weeks report.
    ''' </summary>
    Private Sub BtnYazdırTümHaftalar_Click(sender As Object, e As EventArgs) Handles BtnYazdırTümHaftalar.Click
        YazdirTümHaftalar()
    End Sub


    ''' <summary>
    ''' Builds one PDF containing, for each checked week, a teacher table and a deputy-principal
    ''' row, followed by one explanation block at the end.
    ''' </summary>
    Public Sub YazdirTümHaftalar()

        Dim I = 0
        Dim RpDsyAdı As String = "nöbettablosu-tümhaftalar"
        Dim DsyGzm As String


        Do
        ' Same delete-or-next-number file search as the single table, but with its own base name.
        DsyGzm = Application.StartupPath & "\" & RpDsyAdı & I & ".pdf"

            Try

                If File.Exists(DsyGzm) Then

                    File.Delete(DsyGzm)

                End If

                Exit Do

            Catch ex As Exception
                I = I + 1
            End Try
        Loop

        KurumBilgileriYükleme()

        ' Portrait A4. Unlike the single table, this assigns the form-level raporum because the
        ' helper methods add their tables to that field.
        raporum = New Document(PageSize.A4, 20, 20, 20, 20)

        PdfWriter.GetInstance(raporum, New FileStream(DsyGzm, FileMode.OpenOrCreate))

        '########################################################################
        '########################################################################
        '########################################################################
        'KURUM ADI EKLEME

        'TABLOYU OLUŞTUR
        Dim tableKurumAdı = New PdfPTable(2) With {
            .SpacingAfter = 4
        }
        tableKurumAdı.TotalWidth = raporum.PageSize.Width - raporum.LeftMargin - raporum.RightMargin

        tableKurumAdı.LockedWidth = True

        'SÜTUN GENİŞLİKLERİ 
        Dim widths() As Single = {2.0F, 16.0F}

        'GENİŞLİKLERİ TABLOYA ATADIK.
        tableKurumAdı.SetWidths(widths)

        'KONTROLLER
        Dim RBG As Double = ((raporum.PageSize.Height - raporum.TopMargin - raporum.BottomMargin) / 2 - 100) / (GridNöbetYerleri.Rows.Count + 1)
        Dim FontS As Double = 7
        ' RBG above is half the usable height less 100 points, shared by the grid rows plus one.
        ' Portrait A4 gives (842 - 40) / 2 - 100 = 301; with 10 rows that is 301 / 11, about 27.4,
        ' passed on as 27.


        tahoma = BaseFont.CreateFont("C:\windows\fonts\tahoma.ttf", BaseFont.IDENTITY_H, True)

        ' These are form-level fields, not locals. They must be set here before the helper
        ' methods, which build cells with them, are called.
        font16b = New Font(tahoma, 16, iTextSharp.text.Font.BOLD)
        font14b = New Font(tahoma, 14, iTextSharp.text.Font.BOLD)
        font10b = New Font(tahoma, 10, iTextSharp.text.Font.BOLD)
        font8 = New Font(tahoma, 8, iTextSharp.text.Font.NORMAL)
        font8b = New Font(tahoma, 8, iTextSharp.text.Font.BOLD)
        ' The body text is fixed at 7 points and the bold text at 8, whatever the single-table
        ' font settings are.
        fontN = New Font(tahoma, FontS, iTextSharp.text.Font.NORMAL)
        fontB = New Font(tahoma, FontS + 1, iTextSharp.text.Font.BOLD)

        '########################################################################
        '########################################################################
        '########################################################################
        Dim Str As String = ""


        If Not raporum.IsOpen Then
            raporum.Open()
        End If

        raporum.Add(tableKurumAdı)

        '########################################################################
        '########################################################################
        '########################################################################

        Dim RBTHftSayı = ""

        ' Remembers which week button is checked so it can be restored once the report is
        ' finished.
        If RBTNhafta1.Checked = True Then RBTHftSayı = "1"
        If RBTNhafta2.Checked = True Then RBTHftSayı = "2"
        If RBTNhafta3.Checked = True Then RBTHftSayı = "3"
        If RBTNhafta4.Checked = True Then RBTHftSayı = "4"
        If RBTNhafta5.Checked = True Then RBTHftSayı = "5"
        If RBTNhafta6.Checked = True Then RBTHftSayı = "6"

        'TAM HAFTA ADINI EKLER; SONRA OKUL ADI EKLER; SONRA HAFTA ADINI NÖBETÇİ DÖNEM BİLGİSİ EKLER ARDINDAN
        'HAFTANIN ÖĞRETMEN DEĞERLERİNİ EKLER.

        With GridHaftalarDönem
            For I = 0 To .Rows.Count - 1
                ' Column 0 of GridHaftalarDönem is the checkbox. Only checked rows produce tables.
                If .Rows(I).Cells(0).Value = True Then
                    'EKLİYORUM

                    'GridHaftalar SÜREKLİ DEĞİŞKEN HAFTA DEĞERLERİNİ ALIR.

                    HaftaTarihAlÖgrt(.Rows(I).Cells(2).Value.ToString)
                    ' The builders below read GridNöbetYerleri and GridNöbetciMüdYrd as they stand
                    ' when called. Whatever these two calls leave in the grids is therefore what
                    ' gets printed for this week.
                    HaftaTarihAlMüdYrd(.Rows(I).Cells(2).Value.ToString, .Rows(I).Cells(3).Value.ToString)

                    ' CInt rounds RBG, for example 27.36 to 27. Column 1 supplies the week name
                    ' for the cyan banner. The deputy row that follows reads grid rows 0 to 6.
                    TümHaftaTabloEkleÖgrt(CInt(RBG), .Rows(I).Cells(1).Value.ToString)

                    '— — — — — — — — — — — — — — — — — — — — — — — — — — — — —
                    '— NÖBETÇİ MÜDÜR YARDIMCISI TABLO BİLGİLERİ ÜRETİLİR — — — —
                    '— — — — — — — — — — — — — — — — — — — — — — — — — — — — —

                    'BAŞLIK YOK.

                    TümHaftaTabloEkleMüdYrd(CInt(RBG), 0)


                End If

            Next
        End With

        '########################################################################
        '########################################################################
        '########################################################################
        'NÖBET AKIŞ AÇIKLAMALARI EKLENİR
        'TABLO OLUŞTU
        Dim tableAçıklama = New PdfPTable(2) With {
            .HorizontalAlignment = Element.ALIGN_LEFT,
            .WidthPercentage = 100,
            .SpacingBefore = 10,
            .SpacingAfter = 10
        }
        tableAçıklama.TotalWidth = raporum.PageSize.Width - raporum.LeftMargin - raporum.RightMargin

        tableAçıklama.LockedWidth = True

        'SÜTUN GENİŞLİKLERİ 
        Dim widths5() As Single = {12.0F, 3.0F}

        'GENİŞLİKLERİ TABLOYA ATADIK.
        tableAçıklama.SetWidths(widths5)


        'METİNLER
        Dim cell As New PdfPCell(New Phrase("", font10b))

        Str = "AÇIKLAMALAR"
        cell = New PdfPCell(New Phrase(Str, fontB))
        cell.MinimumHeight = 10
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        cell.VerticalAlignment = Element.ALIGN_MIDDLE
        cell.Border = PdfPCell.NO_BORDER
        cell.Colspan = 2

        tableAçıklama.AddCell(cell)

        Str = NöbetAciklamaAl()
        cell = New PdfPCell(New Phrase(Str, fontN))
        cell.MinimumHeight = 10
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        cell.VerticalAlignment = Element.ALIGN_MIDDLE
        cell.Border = PdfPCell.NO_BORDER

        tableAçıklama.AddCell(cell)

        Str = "....../....../20......" & vbCrLf & KurumMüdür & vbCrLf & "Okul Müdürü"

        cell = New PdfPCell(New Phrase(Str, fontB))
        cell.MinimumHeight = 12
        cell.HorizontalAlignment = Element.ALIGN_CENTER
        cell.VerticalAlignment = Element.ALIGN_MIDDLE
        cell.Border = PdfPCell.NO_BORDER

        tableAçıklama.AddCell(cell)

        'TABLOYU RAPORA EKLİYORUM

        raporum.Add(tableAçıklama)

        ' The document is closed before the radio buttons are touched, so restoring the screen
        ' cannot affect the file.
        raporum.Close()

        ' The button checked before printing raises no CheckedChanged when it is checked again, so
        ' all are cleared first; clearing it loads its week back on the screen.
        For Each hafta As RadioButton In {RBTNhafta1, RBTNhafta2, RBTNhafta3, RBTNhafta4, RBTNhafta5, RBTNhafta6}
            hafta.Checked = False
        Next
        If RBTHftSayı = "1" Then RBTNhafta1.Checked = True
        If RBTHftSayı = "2" Then RBTNhafta2.Checked = True
        If RBTHftSayı = "3" Then RBTNhafta3.Checked = True
        If RBTHftSayı = "4" Then RBTNhafta4.Checked = True
        If RBTHftSayı = "5" Then RBTNhafta5.Checked = True
        If RBTHftSayı = "6" Then RBTNhafta6.Checked = True

        ' Opens the finished file in the default PDF viewer.
        Process.Start(DsyGzm)

    End Sub

    'TÜM HAFTA ÖĞRETMEN TABLO OLUŞTUR
    Public Sub TümHaftaTabloEkleÖgrt(ByVal xRW As Integer, ByVal xHaftaAdi As String)

        ' Column 0 is not counted as an output column. A 10-column grid gives tdCL 9.
        Dim tdCL As Integer = GridNöbetYerleri.ColumnCount - 1


        Dim cell As New PdfPCell(New Phrase("", font10b))

        ' With tdCL 9 the widths are {1,3,2,2,2,2,2,2,2}, a total of 18, so the first column gets
        ' 1/18 of the page width.
        Dim widths(tdCL - 1) As Integer

        For I = 0 To tdCL - 1

            If I = 0 Then
                widths(I) = 1
            ElseIf I = 1 Then
                widths(I) = 3
            Else
                widths(I) = 2
            End If

        Next


        ' SplitRows False and KeepTogether True ask iText to move the whole week table to a new
        ' page rather than split it.
        Dim tableö1 = New PdfPTable(tdCL) With {
            .WidthPercentage = 100,
            .SplitRows = False,
            .KeepTogether = True
        }
        tableö1.WidthPercentage = 100


        tableö1.SpacingBefore = 3
        tableö1.SpacingAfter = 1

        tableö1.TotalWidth = raporum.PageSize.Width - raporum.LeftMargin - raporum.RightMargin

        tableö1.LockedWidth = True

        tableö1.SetWidths(widths)

        cell = New PdfPCell(New Phrase("N Ö B E T Ç İ   Ö Ğ R E T M E N L E R   T A B L O S U", font16b))
        cell.VerticalAlignment = Element.ALIGN_MIDDLE
        cell.HorizontalAlignment = Element.ALIGN_CENTER
        cell.Colspan = tdCL
        cell.MinimumHeight = 10

        cell.Border = PdfPCell.NO_BORDER
        tableö1.AddCell(cell)


        cell = New PdfPCell(New Phrase("Kurum: ", font8))

        cell.VerticalAlignment = Element.ALIGN_MIDDLE

        cell.Border = PdfPCell.NO_BORDER

        tableö1.AddCell(cell)

        cell = New PdfPCell(New Phrase(KurumOkulAdı, font8b))

        cell.VerticalAlignment = Element.ALIGN_MIDDLE

        cell.Border = PdfPCell.NO_BORDER

        ' "Kurum:" plus this span of tdCL − 1 columns fills exactly one row.
        cell.Colspan = (tdCL - 1)
        tableö1.AddCell(cell)

        Dim Str = xHaftaAdi

        cell = New PdfPCell(New Phrase(Str, font10b))
        cell.MinimumHeight = 20
        cell.HorizontalAlignment = Element.ALIGN_CENTER
        cell.VerticalAlignment = Element.ALIGN_MIDDLE
        cell.BackgroundColor = BaseColor.CYAN
        cell.BorderWidth = 0.2
        cell.Colspan = tdCL
        tableö1.AddCell(cell)



        'BAŞLIK EKLE
        With GridNöbetYerleri
            ' The header row prints grid columns 1 to tdCL.
            For K = 1 To tdCL

                If K > 2 Then
                    ' From column 3 on, the heading gets a second line with that column's value
                    ' from grid row 0. That is why the data loop starts at row 1.
                    Str = .Columns(K).HeaderText & vbCrLf & .Rows(0).Cells(K).Value & ""
                Else
                    Str = .Columns(K).HeaderText & ""
                End If

                cell = New PdfPCell(New Phrase(Str, fontB))
                cell.HorizontalAlignment = Element.ALIGN_CENTER
                cell.VerticalAlignment = Element.ALIGN_MIDDLE
                cell.BackgroundColor = BaseColor.CYAN

                cell.MinimumHeight = 25
                cell.BorderWidth = 0.2
                tableö1.AddCell(cell)
            Next

        End With


        '########################################################################
        '########################################################################
        '########################################################################
        'LOOP

        With GridNöbetYerleri


            'DEĞERLERİ AT
            For I = 1 To .Rows.Count - 1

                'TABLODAKİ SÜTUNLARI EKLE.


                For K = 0 To tdCL

                    ' Column 1 is skipped and column 0 is printed in the first slot. Each row
                    ' still adds tdCL cells: with tdCL 9, columns 0 and 2 to 9.
                    If K = 1 Then Continue For

                    Str = .Rows(I).Cells(K).Value & ""

                    ' Column 2 falls into the wide second slot and is printed bold and
                    ' left-aligned.
                    If K = 2 Then
                        cell = New PdfPCell(New Phrase(Str, fontB))
                        cell.HorizontalAlignment = Element.ALIGN_LEFT
                    Else
                        cell = New PdfPCell(New Phrase(Str, fontN))
                        cell.HorizontalAlignment = Element.ALIGN_CENTER

                    End If

                    ' xRW is the row height worked out by YazdirTümHaftalar from the page height
                    ' and the grid's row count.
                    cell.MinimumHeight = xRW
                    cell.VerticalAlignment = Element.ALIGN_MIDDLE
                    cell.BorderWidth = 0.2
                    tableö1.AddCell(cell)

                Next

            Next


            ' Added to the form-level document, after the previous week's deputy row.
            raporum.Add(tableö1)

        End With

    End Sub

    'HER HAFTANIN OKUL NÖBETÇİ MÜDÜR YARDIMCILARI
    Public Sub TümHaftaTabloEkleMüdYrd(ByVal xRW As Integer, ByVal xBaşSatır As Integer)

        ' Uses the same column count and widths as the teacher table, so this row lines up under
        ' it.
        Dim tdCL As Integer = GridNöbetYerleri.ColumnCount - 1


        Dim cell As New PdfPCell(New Phrase("", font10b))
        Dim table As PdfPTable

        'TABLO AYARLARI
        table = New PdfPTable(tdCL) With {.WidthPercentage = 100}

        table.TotalWidth = raporum.PageSize.Width - raporum.LeftMargin - raporum.RightMargin

        table.LockedWidth = True

        'SÜTUN GENİŞLİKLERİ YAPISI
        Dim widths(tdCL - 1) As Integer

        'SÜTUNLARIN GENİŞLİKLERİ AYARLANIR
        For I = 0 To tdCL - 1

            If I = 0 Then
                widths(I) = 1
            ElseIf I = 1 Then
                widths(I) = 3
            Else
                widths(I) = 2
            End If

        Next

        'GENİŞLİKLERİ TABLOYA ATADIK.
        table.SetWidths(widths)

        'DÖNGÜ DEĞİŞKENLERİ

        'GRID TANIMLAMA
        With GridNöbetciMüdYrd

            ' Two fixed cells, followed by seven day cells, give nine cells. That fills exactly
            ' one row when tdCL is 9, that is, when GridNöbetYerleri has ten columns.
            Dim Str = "NMY"

            cell = New PdfPCell(New Phrase(Str, fontN))
            cell.HorizontalAlignment = Element.ALIGN_CENTER
            cell.VerticalAlignment = Element.ALIGN_MIDDLE
            cell.MinimumHeight = xRW
            cell.BorderWidth = 0.2
            table.AddCell(cell)

            Str = "NÖBETÇİ MÜDÜR YARDIMCISI"

            cell = New PdfPCell(New Phrase(Str, fontB))
            cell.HorizontalAlignment = Element.ALIGN_LEFT
            cell.VerticalAlignment = Element.ALIGN_MIDDLE
            cell.MinimumHeight = xRW
            cell.BorderWidth = 0.2
            table.AddCell(cell)

            'BAŞLANGIC DEĞİŞKENİ XBAŞSATIRA EŞİTİR
            'SONRA ORADAN 1 SONRAKİNE DEĞER ATAR.
            For I = xBaşSatır To xBaşSatır + 6
                ' Rows past the end of the grid print as blanks, so a short grid still yields
                ' seven day cells.
                If I > .Rows.Count - 1 Then
                    Str = ""
                Else
                    ' Column 3 of GridNöbetciMüdYrd holds the name shown for each day.
                    Str = .Rows(I).Cells(3).Value & ""
                End If

                cell = New PdfPCell(New Phrase(Str, fontN))
                cell.HorizontalAlignment = Element.ALIGN_CENTER
                cell.VerticalAlignment = Element.ALIGN_MIDDLE
                cell.MinimumHeight = xRW
                cell.BorderWidth = 0.2
                table.AddCell(cell)
            Next

            ' The table is added straight to raporum, so this method relies on YazdirTümHaftalar
            ' having created and opened the document.
            raporum.Add(table)

        End With

    End Sub

#End Region

#Region "FORM"

    ''' <summary>
    ''' The group box height is forced back to 230 on every resize of the tab control.
    ''' </summary>
    Private Sub TabControl1_Resize(sender As Object, e As EventArgs) Handles TabControl1.Resize

        'NESNELERİN BOYUTLANMASIDIR.
        GBoxMüdYrd.Height = 230

    End Sub


    ''' <summary>
    ''' A left click only selects the cell; a right click also records the row and opens the context
    ''' menu.
    ''' </summary>
    Private Sub GridNöbetciMüdYrd_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles GridNöbetciMüdYrd.CellMouseClick


        Dim rowIndex As Integer = e.RowIndex
        Dim colIndex As Integer = e.ColumnIndex

        'SAĞ VEYA SOL TIKLAMA SAĞSA İŞLEM YAPAR.

        'EĞER SATIR İNDEX -1 İSE FONKSİYONU TERK EDER.
        If rowIndex < 0 Then
            ' A header click has row index -1 and is ignored.
            Exit Sub
        End If

        'EĞER SÜTUN DERS ADI İSE FONKSİYONU KAPATIR
        If colIndex < 3 Then
            ' Columns 0 to 2 are ignored, so only column 3 and beyond react.
            Exit Sub
        End If


        With GridNöbetciMüdYrd

            'ÖNCE HÜCREYİ VURGULA
            .CurrentCell = .Rows(rowIndex).Cells(colIndex)

            'BUNUNLA FORMU YENİLER
            Application.DoEvents()

            ' The menu is shown for right clicks only.
            If e.Button = MouseButtons.Right Then


                ' Date, day and name from this row are stored in form fields, so the menu's
                ' handlers can read them after the click returns.
                NbtTarih = .Rows(rowIndex).Cells(1).Value
                NbtGünü = .Rows(rowIndex).Cells(2).Value
                NbtMYrd = .Rows(rowIndex).Cells(3).Value

                .CurrentCell = .Rows(rowIndex).Cells(colIndex)

                ' Shown at the screen position of the cursor.
                MenuMüdYrd.Show(Control.MousePosition)

            End If

        End With

    End Sub

#End Region

End Class
