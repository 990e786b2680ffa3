' Builds a printable PDF duty log, one block of forms per date row of GridTarihler, and opens it
' with the system's default viewer. It also handles right-clicks on GridNöbetYerleri to prepare a
' context menu. YazdırNöbetDefteri first finds a file name it can write, then calls
' KurumBilgileriYükleme so that KurumOkulAdı and KurumMüdür are filled. It then opens one
' iTextSharp document and adds a fixed sequence of tables for each date, followed by a page break.
' The click handler copies the clicked cell's teacher, day, place and date into the form's Nbt
' fields and calls ÖgretmenSec before showing MenuÖgrt.
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports ExcelDataReader
Imports System.IO
Imports System.Data.OleDb

Partial Public Class Frm6NöbetYeriBelirleme
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the whole log in one pass over GridTarihler, whose column 1 holds the date, column 2
    ''' the day name, and columns 3 onward one duty teacher each. xSayfaNo is the first page number
    ''' to print; 0 or less leaves the number cell blank. When xHaftaSonu is True, rows whose day
    ''' reads CUMARTESİ or PAZAR are left out. When xNöbetciGöster is True, the teacher cells show
    ''' column headers and names; otherwise they show dotted blanks to fill in by hand.
    ''' </summary>
    Public Sub YazdırNöbetDefteri(xSayfaNo As Integer, xHaftaSonu As Boolean, xNöbetciGöster As Boolean)

        ' Holds the result of File.Exists, and is only used to decide whether a delete is needed.
        Dim yeni As Boolean
        Dim dosyaAdı As String, dosyahedef As String, dosyasayısı As Integer
        dosyahedef = "nöbetdefteri"
        ' The name suffix starts at 0, so the first candidate is always nöbetdefteri0.pdf in the
        ' application folder.
        dosyasayısı = 0
10:
        ' Label 10 above is the retry target, so each pass rebuilds the full path from the current
        ' counter value.
        dosyaAdı = Application.StartupPath & "\" & dosyahedef & dosyasayısı & ".pdf"
        Try
            ' If this file name already exists, the old copy is deleted. Any exception in this
            ' block, such as a file still held open by a viewer, adds one to the counter and
            ' retries with the next name. For example, nöbetdefteri0.pdf is followed by
            ' nöbetdefteri1.pdf.
            yeni = File.Exists(dosyaAdı)
            If yeni Then
                File.Delete(dosyaAdı)
            End If
        Catch ex As Exception
            dosyasayısı = dosyasayısı + 1
            GoTo 10
        End Try
        '-------------------------------------------------------------------
        ' Runs before the page loop, which reads KurumOkulAdı and KurumMüdür.
        KurumBilgileriYükleme()

        ' SayfaNoSay is the running page number; it is raised only after a date has been printed.
        ' For example, with xSayfaNo = 5 and a skipped weekend row between two printed dates,
        ' those dates get 5 and 6.
        Dim SayfaNoSay As Integer = xSayfaNo
        Dim varSayfaNo As Boolean = False
        ' A start value of 0 or below keeps varSayfaNo False, so every page's number cell stays
        ' empty.
        If xSayfaNo > 0 Then varSayfaNo = True
        'A4=595.44ptx841.68pt mm(210x297)
        Dim doc As New iTextSharp.text.Document(iTextSharp.text.PageSize.A4, 20, 20, 20, 20)
        ' The writer must be attached before doc.Open, and the FileStream is handed to it without
        ' a local variable, so it is closed through the document's Close. The file was deleted
        ' above when it existed, so OpenOrCreate starts from an empty file.
        iTextSharp.text.pdf.PdfWriter.GetInstance(doc, New IO.FileStream(dosyaAdı, IO.FileMode.OpenOrCreate))
        ' IDENTITY_H with an embedded font lets the Turkish letters in the labels, such as Ğ, Ş
        ' and İ, render in the PDF. The font is read from this fixed Windows path, and a missing
        ' file raises an error here before any page is written.
        Dim tahoma As iTextSharp.text.pdf.BaseFont = iTextSharp.text.pdf.BaseFont.CreateFont("C:\windows\fonts\tahoma.ttf", iTextSharp.text.pdf.BaseFont.IDENTITY_H, iTextSharp.text.pdf.BaseFont.EMBEDDED)
        ' One base font serves all five styles; only the size and the bold flag differ between
        ' them.
        Dim tahoma16 As iTextSharp.text.Font = New iTextSharp.text.Font(tahoma, 16, iTextSharp.text.Font.BOLD)
        Dim tahoma10b As iTextSharp.text.Font = New iTextSharp.text.Font(tahoma, 10, iTextSharp.text.Font.BOLD)
        Dim tahoma8 As iTextSharp.text.Font = New iTextSharp.text.Font(tahoma, 8, iTextSharp.text.Font.NORMAL)
        Dim tahoma7 As iTextSharp.text.Font = New iTextSharp.text.Font(tahoma, 7, iTextSharp.text.Font.NORMAL)
        Dim tahoma7b As iTextSharp.text.Font = New iTextSharp.text.Font(tahoma, 7, iTextSharp.text.Font.BOLD)
        Dim tümyazı As String = ""

        ' iTextSharp accepts content only after Open, so this must run before the first doc.Add in
        ' the loop.
        If Not doc.IsOpen Then
            doc.Open()
        End If
        Dim xNöbetTarih As String = ""
        Dim xNöbetGünü As String = ""
        ' The With block makes each .Rows and .Columns below refer to GridTarihler, not to the
        ' form.
        With GridTarihler
            For i As Integer = 0 To .Rows.Count - 1
                ' The cell values go into String variables through VB's implicit conversion, so a
                ' date cell is printed in whatever text form its value converts to.
                xNöbetTarih = .Rows(i).Cells(1).Value
                xNöbetGünü = .Rows(i).Cells(2).Value


                ' The GoTo jumps straight to the Next, so a skipped day adds no tables, no page
                ' break and no page number.
                If xHaftaSonu Then
                    If xNöbetGünü = "CUMARTESİ" Or xNöbetGünü = "PAZAR" Then
                        GoTo sonrakiGün
                    End If
                End If

                ' The header table has 3 columns with relative widths 7:1:1. With about 555 points
                ' of usable width, the first column is about 7/9, roughly 432 points, and each of
                ' the other two is roughly 62 points.
                Dim tabloDefteri As Integer = 3
                Dim pdftablodefteri As PdfPTable = New PdfPTable(tabloDefteri)
                pdftablodefteri.SpacingAfter = 4
                pdftablodefteri.TotalWidth = doc.PageSize.Width - doc.LeftMargin - doc.RightMargin
                pdftablodefteri.LockedWidth = True
                Dim widths As Single()
                widths = {7.0F, 1.0F, 1.0F}
                pdftablodefteri.SetWidths(widths)

                Dim celldefteri As PdfPCell
                tümyazı = "G Ü N L Ü K   N Ö B E T   D E F T E R İ"
                celldefteri = New PdfPCell(New Phrase(tümyazı, tahoma16))
                celldefteri.VerticalAlignment = Element.ALIGN_MIDDLE
                celldefteri.HorizontalAlignment = Element.ALIGN_CENTER
                celldefteri.BorderWidth = 0
                celldefteri.MinimumHeight = 40
                ' Spanning all 3 columns fills the first row by itself.
                celldefteri.Colspan = 3
                pdftablodefteri.AddCell(celldefteri)

                tümyazı = ""
                ' The second row consists of the school name, the "Sayfa No:" label and the number
                ' cell.
                tümyazı = "Okulu: " & KurumOkulAdı
                celldefteri = New PdfPCell(New Phrase(tümyazı, tahoma10b))
                celldefteri.VerticalAlignment = Element.ALIGN_MIDDLE
                celldefteri.HorizontalAlignment = Element.ALIGN_LEFT
                celldefteri.MinimumHeight = 20
                celldefteri.BorderWidth = 0.2
                pdftablodefteri.AddCell(celldefteri)

                tümyazı = "Sayfa No:"
                celldefteri = New PdfPCell(New Phrase(tümyazı, tahoma7))
                celldefteri.VerticalAlignment = Element.ALIGN_MIDDLE
                celldefteri.HorizontalAlignment = Element.ALIGN_LEFT
                celldefteri.MinimumHeight = 20
                celldefteri.BorderWidth = 0.2
                pdftablodefteri.AddCell(celldefteri)

                tümyazı = ""
                ' The integer is converted implicitly to text. The empty string set on the line
                ' above remains when numbering is off.
                If varSayfaNo Then tümyazı = SayfaNoSay
                celldefteri = New PdfPCell(New Phrase(tümyazı, tahoma10b))
                celldefteri.VerticalAlignment = Element.ALIGN_MIDDLE
                celldefteri.HorizontalAlignment = Element.ALIGN_CENTER
                celldefteri.MinimumHeight = 20
                celldefteri.BorderWidth = 0.2
                pdftablodefteri.AddCell(celldefteri)

                'SATIR
                tümyazı = "Nöbetçi heyetimiz toplanarak okulun tüm bölümlerini teker teker gezmiş ve görülen durumu aşağıya belirtmiştir. "
                ' The left column of the next five rows forms one open box. This cell has top and
                ' side borders only, the dotted cells below have side borders only, and the last
                ' one adds the bottom border. This lets the note and the dotted lines read as one
                ' framed area.
                celldefteri = New PdfPCell(New Phrase(tümyazı, tahoma7))
                celldefteri.VerticalAlignment = Element.ALIGN_MIDDLE
                celldefteri.HorizontalAlignment = Element.ALIGN_LEFT
                celldefteri.MinimumHeight = 20
                celldefteri.BorderWidthTop = 0.2
                celldefteri.BorderWidthLeft = 0.2
                celldefteri.BorderWidthRight = 0.2
                celldefteri.BorderWidthBottom = 0
                pdftablodefteri.AddCell(celldefteri)

                tümyazı = "Nöbet Tarihi:"
                celldefteri = New PdfPCell(New Phrase(tümyazı, tahoma7))
                celldefteri.VerticalAlignment = Element.ALIGN_MIDDLE
                celldefteri.HorizontalAlignment = Element.ALIGN_LEFT
                celldefteri.MinimumHeight = 20
                celldefteri.BorderWidth = 0.2
                pdftablodefteri.AddCell(celldefteri)

                ' The date and the day name are stacked in one cell through the line break.
                tümyazı = xNöbetTarih & vbNewLine & xNöbetGünü
                celldefteri = New PdfPCell(New Phrase(tümyazı, tahoma7b))
                celldefteri.VerticalAlignment = Element.ALIGN_MIDDLE
                celldefteri.HorizontalAlignment = Element.ALIGN_CENTER
                celldefteri.MinimumHeight = 20
                celldefteri.BorderWidth = 0.2
                pdftablodefteri.AddCell(celldefteri)

                'SATIR
                tümyazı = StrDup(200, ".")
                celldefteri = New PdfPCell(New Phrase(tümyazı, tahoma7))
                celldefteri.VerticalAlignment = Element.ALIGN_MIDDLE
                celldefteri.HorizontalAlignment = Element.ALIGN_LEFT
                celldefteri.MinimumHeight = 20
                celldefteri.BorderWidthTop = 0
                celldefteri.BorderWidthLeft = 0.2
                celldefteri.BorderWidthRight = 0.2
                celldefteri.BorderWidthBottom = 0
                pdftablodefteri.AddCell(celldefteri)

                tümyazı = "Başlama Saati:"
                celldefteri = New PdfPCell(New Phrase(tümyazı, tahoma7))
                celldefteri.VerticalAlignment = Element.ALIGN_MIDDLE
                celldefteri.HorizontalAlignment = Element.ALIGN_LEFT
                celldefteri.MinimumHeight = 20
                celldefteri.BorderWidth = 0.2
                pdftablodefteri.AddCell(celldefteri)

                ' Dots around a colon leave a blank time to be filled in by hand. Bottom alignment
                ' puts it on the cell's base line.
                tümyazı = ".....:....."
                celldefteri = New PdfPCell(New Phrase(tümyazı, tahoma7b))
                celldefteri.VerticalAlignment = Element.ALIGN_BOTTOM
                celldefteri.HorizontalAlignment = Element.ALIGN_CENTER
                celldefteri.MinimumHeight = 20
                celldefteri.BorderWidth = 0.2
                pdftablodefteri.AddCell(celldefteri)

                'SATIR
                tümyazı = StrDup(200, ".")
                celldefteri = New PdfPCell(New Phrase(tümyazı, tahoma7))
                celldefteri.VerticalAlignment = Element.ALIGN_MIDDLE
                celldefteri.HorizontalAlignment = Element.ALIGN_LEFT
                celldefteri.MinimumHeight = 20
                celldefteri.BorderWidthTop = 0
                celldefteri.BorderWidthLeft = 0.2
                celldefteri.BorderWidthRight = 0.2
                celldefteri.BorderWidthBottom = 0
                pdftablodefteri.AddCell(celldefteri)

                tümyazı = "Bitiş Saati:"
                celldefteri = New PdfPCell(New Phrase(tümyazı, tahoma7))
                celldefteri.VerticalAlignment = Element.ALIGN_MIDDLE
                celldefteri.HorizontalAlignment = Element.ALIGN_LEFT
                celldefteri.MinimumHeight = 20
                celldefteri.BorderWidth = 0.2
                pdftablodefteri.AddCell(celldefteri)

                tümyazı = ".....:....."
                celldefteri = New PdfPCell(New Phrase(tümyazı, tahoma7b))
                celldefteri.VerticalAlignment = Element.ALIGN_BOTTOM
                celldefteri.HorizontalAlignment = Element.ALIGN_CENTER
                celldefteri.MinimumHeight = 20
                celldefteri.BorderWidth = 0.2
                pdftablodefteri.AddCell(celldefteri)

                'SATIR
                tümyazı = StrDup(200, ".")
                celldefteri = New PdfPCell(New Phrase(tümyazı, tahoma7))
                celldefteri.VerticalAlignment = Element.ALIGN_MIDDLE
                celldefteri.HorizontalAlignment = Element.ALIGN_LEFT
                celldefteri.MinimumHeight = 20
                celldefteri.BorderWidthTop = 0
                celldefteri.BorderWidthLeft = 0.2
                celldefteri.BorderWidthRight = 0.2
                celldefteri.BorderWidthBottom = 0
                pdftablodefteri.AddCell(celldefteri)

                ' The label spans the two right columns, so this row stays at three cells' worth
                ' like every other row of the table.
                tümyazı = "ÖĞRETİM ŞEKLİ"
                celldefteri = New PdfPCell(New Phrase(tümyazı, tahoma7b))
                celldefteri.VerticalAlignment = Element.ALIGN_MIDDLE
                celldefteri.HorizontalAlignment = Element.ALIGN_CENTER
                celldefteri.MinimumHeight = 20
                celldefteri.BorderWidth = 0.2
                celldefteri.Colspan = 2
                pdftablodefteri.AddCell(celldefteri)

                'SATIR
                tümyazı = StrDup(200, ".")
                celldefteri = New PdfPCell(New Phrase(tümyazı, tahoma7))
                celldefteri.VerticalAlignment = Element.ALIGN_MIDDLE
                celldefteri.HorizontalAlignment = Element.ALIGN_LEFT
                celldefteri.MinimumHeight = 20
                celldefteri.BorderWidthTop = 0
                celldefteri.BorderWidthLeft = 0.2
                celldefteri.BorderWidthRight = 0.2
                ' Only this last dotted cell draws a bottom border, which closes the open box
                ' started by the note cell.
                celldefteri.BorderWidthBottom = 0.2
                pdftablodefteri.AddCell(celldefteri)

                ' The bracket pairs are empty tick boxes for choosing one option by hand.
                tümyazı = "[ ]SABAHÇI [ ]ÖĞLENCİ [ ]TAM GÜN"
                celldefteri = New PdfPCell(New Phrase(tümyazı, tahoma7b))
                celldefteri.VerticalAlignment = Element.ALIGN_MIDDLE
                celldefteri.HorizontalAlignment = Element.ALIGN_CENTER
                celldefteri.MinimumHeight = 20
                celldefteri.BorderWidth = 0.2
                celldefteri.Colspan = 2
                pdftablodefteri.AddCell(celldefteri)

                'TABLO YAZALIM
                doc.Add(pdftablodefteri)

                '----------------------------------------------------------------------------

                'ÖĞRETMENLER HEYETİ
                Dim nöbetciCol_Sayısı = .ColumnCount - 3
                Dim pdftablonöbetci As PdfPTable = New PdfPTable(nöbetciCol_Sayısı)
                pdftablonöbetci.TotalWidth = doc.PageSize.Width - doc.LeftMargin - doc.RightMargin
                pdftablonöbetci.LockedWidth = True
                pdftablonöbetci.SpacingAfter = 1.0F

                tümyazı = "NÖBETÇİ ÖĞRETMENLER HEYETİ"
                Dim cellNöbetci As PdfPCell
                cellNöbetci = New PdfPCell(New Phrase(tümyazı.ToString, tahoma7b))
                cellNöbetci.HorizontalAlignment = Element.ALIGN_CENTER
                cellNöbetci.VerticalAlignment = Element.ALIGN_MIDDLE
                cellNöbetci.MinimumHeight = 20
                cellNöbetci.BorderWidth = 0
                ' The heading spans every column, so it forms a complete row. The loop below then
                ' adds exactly ColumnCount − 3 cells, which completes the second row.
                cellNöbetci.Colspan = nöbetciCol_Sayısı
                pdftablonöbetci.AddCell(cellNöbetci)

                For j = 3 To .ColumnCount - 1
                    If xNöbetciGöster Then
                        ' The three line breaks leave blank space between the teacher column
                        ' header and the name. Concatenating with "" turns an empty cell value
                        ' into empty text.
                        tümyazı = .Columns(j).HeaderText & vbNewLine & vbNewLine & vbNewLine & .Rows(i).Cells(j).Value & ""
                    Else
                        ' The blank form has two dotted lines separated by the same three breaks,
                        ' which keeps the cell height close to the filled version.
                        tümyazı = "......................."  'BOŞ DURUMU...
                        tümyazı = tümyazı & vbNewLine & vbNewLine & vbNewLine & "......................."
                    End If

                    cellNöbetci = New PdfPCell(New Phrase(tümyazı.ToString, tahoma7))
                    cellNöbetci.HorizontalAlignment = Element.ALIGN_CENTER
                    cellNöbetci.VerticalAlignment = Element.ALIGN_TOP
                    cellNöbetci.MinimumHeight = 50
                    cellNöbetci.BorderWidth = 0
                    pdftablonöbetci.AddCell(cellNöbetci)
                Next
                doc.Add(pdftablonöbetci)
                '---------------------------------------------------------------------------
                Dim pdftableteyit As PdfPTable = New PdfPTable(1)
                pdftableteyit.TotalWidth = doc.PageSize.Width - doc.LeftMargin - doc.RightMargin
                pdftableteyit.LockedWidth = True
                pdftableteyit.SpacingBefore = 5.0F
                pdftableteyit.SpacingAfter = 1.0F

                tümyazı = "DERSE GELMEYEN ÖĞRETMENLER VE DERSİ BOŞ GEÇEN SINIFLAR"
                Dim cellteyit As PdfPCell
                cellteyit = New PdfPCell(New Phrase(tümyazı.ToString, tahoma7b))
                cellteyit.HorizontalAlignment = Element.ALIGN_CENTER
                cellteyit.VerticalAlignment = Element.ALIGN_MIDDLE
                cellteyit.MinimumHeight = 20
                cellteyit.BorderWidth = 0.2
                pdftableteyit.AddCell(cellteyit)
                doc.Add(pdftableteyit)

                ' The column count is reused for the absence grid: one name column, ten lesson
                ' columns and one remarks column, 12 in total.
                tabloDefteri = 12
                Dim pdftablodersegelmeyen As PdfPTable = New PdfPTable(tabloDefteri)
                pdftablodersegelmeyen.TotalWidth = doc.PageSize.Width - doc.LeftMargin - doc.RightMargin
                pdftablodersegelmeyen.LockedWidth = True
                pdftablodersegelmeyen.SpacingAfter = 5.0F

                ' The widths are 4, then ten 1s, then 2, summing to 16. The name column gets 4/16,
                ' a quarter of the width, and the remarks column gets an eighth.
                widths = New Single(tabloDefteri - 1) {}
                For ic = 0 To tabloDefteri - 1
                    If ic = 0 Then
                        widths(ic) = 4
                    ElseIf ic = tabloDefteri - 1 Then
                        widths(ic) = 2
                    Else
                        widths(ic) = 1
                    End If
                Next
                pdftablodersegelmeyen.SetWidths(widths)

                tümyazı = "Derse Gelmeyen Öğretmenin Adı Soyadı"
                celldefteri = New PdfPCell(New Phrase(tümyazı.ToString, tahoma7b))
                celldefteri.HorizontalAlignment = Element.ALIGN_CENTER
                celldefteri.VerticalAlignment = Element.ALIGN_MIDDLE
                celldefteri.MinimumHeight = 15
                celldefteri.BorderWidth = 0.2
                pdftablodersegelmeyen.AddCell(celldefteri)

                ' The header cells read "1. Ders" through "10. Ders", filling the ten middle
                ' columns between the name and remarks headers.
                For ic = 1 To 10
                    tümyazı = ic & ". Ders"
                    celldefteri = New PdfPCell(New Phrase(tümyazı.ToString, tahoma7b))
                    celldefteri.HorizontalAlignment = Element.ALIGN_CENTER
                    celldefteri.VerticalAlignment = Element.ALIGN_MIDDLE
                    celldefteri.MinimumHeight = 15
                    celldefteri.BorderWidth = 0.2
                    pdftablodersegelmeyen.AddCell(celldefteri)
                Next

                tümyazı = "Düşünceler"
                celldefteri = New PdfPCell(New Phrase(tümyazı.ToString, tahoma7b))
                celldefteri.HorizontalAlignment = Element.ALIGN_CENTER
                celldefteri.VerticalAlignment = Element.ALIGN_MIDDLE
                celldefteri.MinimumHeight = 15
                celldefteri.BorderWidth = 0.2
                pdftablodersegelmeyen.AddCell(celldefteri)

                'BOŞ SATIRLAR
                For ic = 1 To 8
                    For j = 1 To tabloDefteri
                        tümyazı = ""
                        celldefteri = New PdfPCell(New Phrase(tümyazı.ToString, tahoma7b))
                        celldefteri.HorizontalAlignment = Element.ALIGN_CENTER
                        celldefteri.VerticalAlignment = Element.ALIGN_MIDDLE
                        celldefteri.MinimumHeight = 15
                        celldefteri.BorderWidth = 0.2
                        pdftablodersegelmeyen.AddCell(celldefteri)
                    Next
                Next
                doc.Add(pdftablodersegelmeyen)
                '------------------------------------------------------------
                Dim pdftableBoşGeçilen As PdfPTable = New PdfPTable(1)
                pdftableBoşGeçilen.TotalWidth = doc.PageSize.Width - doc.LeftMargin - doc.RightMargin
                pdftableBoşGeçilen.LockedWidth = True
                pdftableBoşGeçilen.SpacingBefore = 5.0F
                pdftableBoşGeçilen.SpacingAfter = 1.0F

                tümyazı = "Boş geçen derslerin nasıl doldurulduğu: "
                Dim cellBoşGeçilen As PdfPCell
                cellBoşGeçilen = New PdfPCell(New Phrase(tümyazı.ToString, tahoma8))
                cellBoşGeçilen.HorizontalAlignment = Element.ALIGN_LEFT
                cellBoşGeçilen.VerticalAlignment = Element.ALIGN_MIDDLE
                cellBoşGeçilen.BorderWidth = 0
                pdftableBoşGeçilen.AddCell(cellBoşGeçilen)

                For B = 1 To 4
                    ' 225 dots at size 8 make the writing line; its length is fixed in characters,
                    ' not in points.
                    tümyazı = StrDup(225, ".")
                    cellBoşGeçilen = New PdfPCell(New Phrase(tümyazı.ToString, tahoma8))
                    cellBoşGeçilen.HorizontalAlignment = Element.ALIGN_LEFT
                    cellBoşGeçilen.VerticalAlignment = Element.ALIGN_MIDDLE
                    cellBoşGeçilen.BorderWidth = 0
                    pdftableBoşGeçilen.AddCell(cellBoşGeçilen)
                Next
                doc.Add(pdftableBoşGeçilen)
                '--------------------------------------------------------------------------
                tabloDefteri = 5
                Dim pdftabloDerseGirenÖğretmen As PdfPTable = New PdfPTable(tabloDefteri)
                pdftabloDerseGirenÖğretmen.TotalWidth = doc.PageSize.Width - doc.LeftMargin - doc.RightMargin
                pdftabloDerseGirenÖğretmen.LockedWidth = True
                pdftabloDerseGirenÖğretmen.SpacingAfter = 5.0F

                widths = New Single(tabloDefteri - 1) {}
                For ic = 0 To tabloDefteri - 1
                    If ic = 0 Then
                        widths(ic) = 3
                    ElseIf ic = tabloDefteri - 1 Then
                        widths(ic) = 2
                    Else
                        widths(ic) = 1
                    End If
                Next
                pdftabloDerseGirenÖğretmen.SetWidths(widths)

                tümyazı = "DERSİNE GEÇ GİREN ÖĞRETMENİN"
                celldefteri = New PdfPCell(New Phrase(tümyazı.ToString, tahoma7b))
                celldefteri.HorizontalAlignment = Element.ALIGN_CENTER
                celldefteri.VerticalAlignment = Element.ALIGN_MIDDLE
                celldefteri.MinimumHeight = 15
                celldefteri.BorderWidth = 0.2
                ' The title spans all 5 columns, so the four headers and the remarks header that
                ' follow fill the second row exactly.
                celldefteri.Colspan = tabloDefteri
                pdftabloDerseGirenÖğretmen.AddCell(celldefteri)

                tümyazı = "Adı Soyadı"
                celldefteri = New PdfPCell(New Phrase(tümyazı.ToString, tahoma7b))
                celldefteri.HorizontalAlignment = Element.ALIGN_CENTER
                celldefteri.VerticalAlignment = Element.ALIGN_MIDDLE
                celldefteri.MinimumHeight = 15
                celldefteri.BorderWidth = 0.2
                pdftabloDerseGirenÖğretmen.AddCell(celldefteri)

                tümyazı = "Kaç Dakika Geç Kaldığı"
                celldefteri = New PdfPCell(New Phrase(tümyazı.ToString, tahoma7b))
                celldefteri.HorizontalAlignment = Element.ALIGN_CENTER
                celldefteri.VerticalAlignment = Element.ALIGN_MIDDLE
                celldefteri.MinimumHeight = 15
                celldefteri.BorderWidth = 0.2
                pdftabloDerseGirenÖğretmen.AddCell(celldefteri)

                tümyazı = "Geç Kaldığı Ders Saati"
                celldefteri = New PdfPCell(New Phrase(tümyazı.ToString, tahoma7b))
                celldefteri.HorizontalAlignment = Element.ALIGN_CENTER
                celldefteri.VerticalAlignment = Element.ALIGN_MIDDLE
                celldefteri.MinimumHeight = 15
                celldefteri.BorderWidth = 0.2
                pdftabloDerseGirenÖğretmen.AddCell(celldefteri)

                tümyazı = "Dersine Geç Girdiği Sınıf"
                celldefteri = New PdfPCell(New Phrase(tümyazı.ToString, tahoma7b))
                celldefteri.HorizontalAlignment = Element.ALIGN_CENTER
                celldefteri.VerticalAlignment = Element.ALIGN_MIDDLE
                celldefteri.MinimumHeight = 15
                celldefteri.BorderWidth = 0.2
                pdftabloDerseGirenÖğretmen.AddCell(celldefteri)

                tümyazı = "DÜŞÜNCELER"
                celldefteri = New PdfPCell(New Phrase(tümyazı.ToString, tahoma7b))
                celldefteri.HorizontalAlignment = Element.ALIGN_CENTER
                celldefteri.VerticalAlignment = Element.ALIGN_MIDDLE
                celldefteri.MinimumHeight = 15
                celldefteri.BorderWidth = 0.2
                pdftabloDerseGirenÖğretmen.AddCell(celldefteri)

                'BOŞ SATIRLAR...
                For B = 1 To 4
                    For j = 1 To tabloDefteri
                        tümyazı = ""
                        celldefteri = New PdfPCell(New Phrase(tümyazı.ToString, tahoma7))
                        celldefteri.HorizontalAlignment = Element.ALIGN_CENTER
                        celldefteri.VerticalAlignment = Element.ALIGN_MIDDLE
                        celldefteri.MinimumHeight = 15
                        celldefteri.BorderWidth = 0.2
                        pdftabloDerseGirenÖğretmen.AddCell(celldefteri)
                    Next
                Next
                doc.Add(pdftabloDerseGirenÖğretmen)
                '-----------------------------------------------------------------------
                Dim pdftableNöbetSüresinceOlay As PdfPTable = New PdfPTable(1)
                pdftableNöbetSüresinceOlay.TotalWidth = doc.PageSize.Width - doc.LeftMargin - doc.RightMargin
                pdftableNöbetSüresinceOlay.LockedWidth = True
                pdftableNöbetSüresinceOlay.SpacingBefore = 5.0F
                pdftableNöbetSüresinceOlay.SpacingAfter = 1.0F

                tümyazı = "Nöbet süresince bir olay olup olmadığı, oldu ise olayın çeşidi ve alınan önlemler: "
                Dim cellNöbetSüresinceOlay As PdfPCell
                cellNöbetSüresinceOlay = New PdfPCell(New Phrase(tümyazı.ToString, tahoma8))
                cellNöbetSüresinceOlay.HorizontalAlignment = Element.ALIGN_LEFT
                cellNöbetSüresinceOlay.VerticalAlignment = Element.ALIGN_MIDDLE
                cellNöbetSüresinceOlay.BorderWidth = 0
                pdftableNöbetSüresinceOlay.AddCell(cellNöbetSüresinceOlay)

                For B = 1 To 3
                    tümyazı = StrDup(225, ".")
                    cellNöbetSüresinceOlay = New PdfPCell(New Phrase(tümyazı.ToString, tahoma8))
                    cellNöbetSüresinceOlay.HorizontalAlignment = Element.ALIGN_LEFT
                    cellNöbetSüresinceOlay.VerticalAlignment = Element.ALIGN_MIDDLE
                    cellNöbetSüresinceOlay.BorderWidth = 0
                    pdftableNöbetSüresinceOlay.AddCell(cellNöbetSüresinceOlay)
                Next

                doc.Add(pdftableNöbetSüresinceOlay)
                '------------------------------------------------------------------------
                Dim pdftableYazanlar As PdfPTable = New PdfPTable(1)
                pdftableYazanlar.TotalWidth = doc.PageSize.Width - doc.LeftMargin - doc.RightMargin
                pdftableYazanlar.LockedWidth = True
                pdftableYazanlar.SpacingBefore = 5.0F
                pdftableYazanlar.SpacingAfter = 1.0F

                tümyazı = "Yukarıdaki bilgileri içeren nöbet tutanağı tarafımızdan düzenlenmiştir."
                Dim cellYazanlar As PdfPCell
                cellYazanlar = New PdfPCell(New Phrase(tümyazı.ToString, tahoma7b))
                cellYazanlar.HorizontalAlignment = Element.ALIGN_LEFT
                cellYazanlar.VerticalAlignment = Element.ALIGN_MIDDLE
                cellYazanlar.MinimumHeight = 20
                cellYazanlar.BorderWidth = 0
                pdftableYazanlar.AddCell(cellYazanlar)
                doc.Add(pdftableYazanlar)
                '-------------------------------------------------------------------------
                Dim nöbetciCol_No As Integer = .ColumnCount - 3
                Dim pdftablonöbetciOnay As PdfPTable = New PdfPTable(nöbetciCol_No)
                pdftablonöbetciOnay.TotalWidth = doc.PageSize.Width - doc.LeftMargin - doc.RightMargin
                pdftablonöbetciOnay.LockedWidth = True
                pdftablonöbetciOnay.SpacingAfter = 1.0F

                For j = 3 To .ColumnCount - 1
                    If xNöbetciGöster Then
                        ' Unlike the heading section, only the cell value is printed here, without
                        ' the column header or the spacing breaks.
                        tümyazı = .Rows(i).Cells(j).Value & ""
                    Else
                        tümyazı = "......................."
                        tümyazı = tümyazı & vbNewLine & vbNewLine & vbNewLine & "......................."
                    End If

                    cellNöbetci = New PdfPCell(New Phrase(tümyazı.ToString, tahoma7))
                    cellNöbetci.HorizontalAlignment = Element.ALIGN_CENTER
                    cellNöbetci.VerticalAlignment = Element.ALIGN_MIDDLE
                    cellNöbetci.MinimumHeight = 30
                    cellNöbetci.BorderWidth = 0
                    pdftablonöbetciOnay.AddCell(cellNöbetci)
                Next

                doc.Add(pdftablonöbetciOnay)
                '------------------------------------------------------------------------
                Dim pdftableMüdür As PdfPTable = New PdfPTable(1)
                pdftableMüdür.TotalWidth = doc.PageSize.Width - doc.LeftMargin - doc.RightMargin
                pdftableMüdür.LockedWidth = True
                pdftableMüdür.SpacingBefore = 5.0F
                pdftableMüdür.SpacingAfter = 1.0F

                ' The approval block stacks the word ONAY, the KurumMüdür value and the title on
                ' three lines, aligned to the bottom of the cell.
                tümyazı = "ONAY" & vbNewLine & KurumMüdür & vbNewLine & "Müdür"
                Dim cellMüdür As PdfPCell
                cellMüdür = New PdfPCell(New Phrase(tümyazı.ToString, tahoma7b))
                cellMüdür.HorizontalAlignment = Element.ALIGN_CENTER
                cellMüdür.VerticalAlignment = Element.ALIGN_BOTTOM
                cellMüdür.MinimumHeight = 30
                cellMüdür.BorderWidth = 0
                pdftableMüdür.AddCell(cellMüdür)
                doc.Add(pdftableMüdür)

                ' The page number is raised here, after a date's tables have been added. Skipped
                ' rows jump past this line and leave the count unchanged.
                SayfaNoSay = SayfaNoSay + 1
                ' Each date starts on a fresh page; a date whose tables overflow the page
                ' continues onto further pages before this break.
                doc.NewPage()
' This is the jump target for skipped dates; it is placed right before the Next so nothing for
' that row runs.
sonrakiGün:
            Next i

        End With

        ' Close finishes writing the file, and it must run before Process.Start so the viewer
        ' opens a complete PDF. If no date was printed, because the grid is empty or every row was
        ' skipped, iTextSharp raises an error when closing a document with no pages.
        doc.Close()
        ' Passing the file path starts whatever application the system associates with PDF files.
        Process.Start(dosyaAdı)
    End Sub

    ''' <summary>
    ''' Prepares the teacher context menu for an assignment cell. In GridNöbetYerleri, row 0 holds
    ''' the dates, columns 1 and 2 hold the place code and place name, and cells from column 3 and
    ''' row 1 onward hold teacher names.
    ''' </summary>
    Private Sub GridNöbetYerleri_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles GridNöbetYerleri.CellMouseClick

        ' This is the last non-assignment column index; clicks on columns 0 to 2 are ignored after
        ' selection.
        Const GünlerinYeri = 2

        With GridNöbetYerleri
            ' Clicks on the column header row carry RowIndex -1, and on the row headers ColumnIndex
            ' -1; both are ignored.
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub 'Bir sonraki olaya geç

            ' The clicked cell is made current before the other checks, so a click of any button
            ' on any data cell also selects it, even when no menu follows.
            .CurrentCell = GridNöbetYerleri.Rows(e.RowIndex).Cells(e.ColumnIndex)
            If .CurrentCell.ColumnIndex <= GünlerinYeri Then Exit Sub
            ' Row 0 is the date row, so clicks there do not open a menu.
            If .CurrentCell.RowIndex <= 0 Then Exit Sub

            If e.Button = System.Windows.Forms.MouseButtons.Right Then
                ' Both menu items are hidden first, so exactly one of them is shown again below
                ' when the menu opens.
                SabitleToolStripMenuItem.Visible = False
                SabitiKaldirToolStripMenuItem.Visible = False
                ' A cell holding "X" gets no menu; the handler leaves with both items hidden.
                If .Rows(.CurrentCell.RowIndex).Cells(.CurrentCell.ColumnIndex).Value = "X" Then
                    Exit Sub
                End If

                ' Empty cells also get no menu; a cell with no value compares equal to "" in this
                ' late-bound comparison.
                If .Rows(.CurrentCell.RowIndex).Cells(.CurrentCell.ColumnIndex).Value <> "" Then
                    ' The clicked cell's teacher, day header, place code, place name and the date
                    ' from row 0 of the same column are copied into form fields. They therefore
                    ' describe this cell when a menu item is chosen.
                    NbtÖgrt = .Rows(.CurrentCell.RowIndex).Cells(.CurrentCell.ColumnIndex).Value
                    NbtGünü = .Columns(.CurrentCell.ColumnIndex).HeaderText
                    NbtYerKodu = .Rows(.CurrentCell.RowIndex).Cells(1).Value
                    NbtYeri = .Rows(.CurrentCell.RowIndex).Cells(2).Value
                    NbtTarih = .Rows(0).Cells(.CurrentCell.ColumnIndex).Value

                    ÖgretmenSec(NbtÖgrt)
                    ' Lets pending window messages be processed after ÖgretmenSec and before the
                    ' menu is shown.
                    Application.DoEvents()

                    ' The LightCoral background marks a pinned cell. Such a cell offers only
                    ' SabitiKaldirToolStripMenuItem, and any other cell offers only
                    ' SabitleToolStripMenuItem.
                    If .Rows(.CurrentCell.RowIndex).Cells(.CurrentCell.ColumnIndex).Style.BackColor = System.Drawing.Color.LightCoral Then
                        SabitiKaldirToolStripMenuItem.Visible = True
                    Else
                        SabitleToolStripMenuItem.Visible = True
                    End If
                    ' MousePosition is in screen coordinates, which is what this Show overload
                    ' expects, so the menu opens at the pointer.
                    MenuÖgrt.Show(MousePosition)
                End If
            End If

        End With

    End Sub


End Class
