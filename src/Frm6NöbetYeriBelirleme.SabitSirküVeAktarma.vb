' Manages the duty-placement grid: marking slots fixed or rotating, filling slots from the teacher
' grid, copying assignments back to the teacher grid and the Nöbetler table, deleting stored
' weeks, and printing a signature list as a PDF. GridNöbetYerleri is the hub: row 0 holds each day
' column's date, columns 1 and 2 hold place code and place name, and columns from 3 on hold
' teacher names, with an "X" cell marking a closed slot. A LightCoral cell background carries the
' fixed status between handlers, so marking, filling and transfer must agree on that colour.
' GridÖgretmenler columns 1 to 6 hold code, name, day, place, status and place code, matching the
' Nöbetler fields written back to the database.
Imports ADODB
Imports System.IO
Imports ExcelDataReader
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Partial Public Class Frm6NöbetYeriBelirleme
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Marks the teacher in the selected slot as fixed ("SABİT"), records it through
    ''' ÖgretmenNöbetDegistir and saves at once.
    ''' </summary>
    Private Sub SabitleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SabitleToolStripMenuItem.Click
        With GridNöbetYerleri

            ' Columns 0 to 2 hold the row number, place code and place name, and row 0 holds the
            ' dates, so only day cells from row 1 and column 3 on are valid targets.
            If .CurrentCell.ColumnIndex <= 2 Then Exit Sub
            If .CurrentCell.RowIndex <= 0 Then Exit Sub
            If .Rows(.CurrentCell.RowIndex).Cells(.CurrentCell.ColumnIndex).Value = "X" Then Exit Sub

            ' An empty slot has no teacher to fix, so nothing changes.
            If .Rows(.CurrentCell.RowIndex).Cells(.CurrentCell.ColumnIndex).Value <> "" Then
                ' These form-level fields are shared state read by other routines, so they are all
                ' refreshed before ÖgretmenNöbetDegistir runs.
                NbtÖgrt = .Rows(.CurrentCell.RowIndex).Cells(.CurrentCell.ColumnIndex).Value
                NbtGünü = .Columns(.CurrentCell.ColumnIndex).HeaderText
                NbtYerKodu = .Rows(.CurrentCell.RowIndex).Cells(1).Value
                NbtYeri = .Rows(.CurrentCell.RowIndex).Cells(2).Value
                NbtTarih = .Rows(0).Cells(.CurrentCell.ColumnIndex).Value
                NbtDrum = "SABİT"

                ' The colour is the only record of fixed status inside the grid: BtnDatayaAktar
                ' later turns a LightCoral cell into "SABİT" when it rebuilds the teacher grid.
                .Rows(.CurrentCell.RowIndex).Cells(.CurrentCell.ColumnIndex).Style.BackColor = Color.LightCoral

                ÖgretmenNöbetDegistir(NbtÖgrt, NbtGünü, NbtYeri, NbtDrum, NbtYerKodu)

                KaydetNöbetler() : KaydetÖgrt()
            End If
        End With
    End Sub
    ''' <summary>
    ''' Reverses the fixed mark on the selected slot, setting the status to "DÖNERLİ" and saving,
    ''' with the same guards as the fixing handler.
    ''' </summary>
    Private Sub SabitiKaldirToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SabitiKaldirToolStripMenuItem.Click
        With GridNöbetYerleri

            If .CurrentCell.ColumnIndex <= 2 Then Exit Sub
            If .CurrentCell.RowIndex <= 0 Then Exit Sub
            If .Rows(.CurrentCell.RowIndex).Cells(.CurrentCell.ColumnIndex).Value = "X" Then Exit Sub

            If .Rows(.CurrentCell.RowIndex).Cells(.CurrentCell.ColumnIndex).Value <> "" Then
                NbtÖgrt = .Rows(.CurrentCell.RowIndex).Cells(.CurrentCell.ColumnIndex).Value
                NbtGünü = .Columns(.CurrentCell.ColumnIndex).HeaderText
                NbtYerKodu = .Rows(.CurrentCell.RowIndex).Cells(1).Value
                NbtYeri = .Rows(.CurrentCell.RowIndex).Cells(2).Value
                NbtTarih = .Rows(0).Cells(.CurrentCell.ColumnIndex).Value
                NbtDrum = "DÖNERLİ"

                ' The slot takes the background of the row's place-code cell, so it loses the
                ' LightCoral colour that BtnDatayaAktar reads as fixed.
                .Rows(.CurrentCell.RowIndex).Cells(.CurrentCell.ColumnIndex).Style.BackColor = .Rows(.CurrentCell.RowIndex).Cells(1).Style.BackColor

                ÖgretmenNöbetDegistir(NbtÖgrt, NbtGünü, NbtYeri, NbtDrum, NbtYerKodu)

                KaydetNöbetler() : KaydetÖgrt()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Rebuilds GridNöbetSirkü with one row per teacher from the Ögretmenler table: name, the duty
    ''' text found in the placement grid, then alphabetical order and renumbering.
    ''' </summary>
    Sub SirküÖgrtAl()
        With GridNöbetSirkü
            .Rows.Clear()

            ' The grid was just cleared, so XSNo starts at 1 and row XSNo - 1 is always the row
            ' just added.
            Dim XSNo As Integer = .Rows.Count + 1
            Dim SatirX As String()

            rs = New ADODB.Recordset
            Dim SrFiltre As String
            SrFiltre = "Select * from Ögretmenler"
            rs.Open(SrFiltre, conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

            If rs.EOF And rs.EOF Then

            Else
                rs.MoveFirst()
                While Not rs.EOF
                    ' Entries whose görev starts with "Müdür" are skipped unless it starts with
                    ' "Müdür Y", so only those with the "Müdür Y" prefix stay from that group.
                    If Mid(rs.Fields("görev").Value & "", 1, 5) = "Müdür" And Mid(rs.Fields("görev").Value & "", 1, 7) <> "Müdür Y" Then

                    Else
                        SatirX = New String() {XSNo.ToString()}
                        .Rows.Add(SatirX)
                        .Rows(XSNo - 1).Cells(1).Value = rs.Fields("adsoyad").Value & ""
                        .Rows(XSNo - 1).Cells(2).Value = SirküNöbetciTarihGünAl(rs.Fields("adsoyad").Value & "")

                        ' For the "Müdür Y" entries, the text from the placement grid is replaced
                        ' with a fixed label.
                        If Mid(rs.Fields("görev").Value & "", 1, 7) = "Müdür Y" Then
                            .Rows(XSNo - 1).Cells(2).Value = "NÖBETÇİ MÜDÜR YARDIMCISI"
                        End If

                        XSNo += 1
                    End If
                    rs.MoveNext()
                End While
            End If
            rs.Close() : rs = Nothing

            ' Sorting by name scrambles the insertion numbers in column 0, so the loop below
            ' rewrites them as 1, 2, 3… in the new order.
            .Sort(.Columns.Item(1), System.ComponentModel.ListSortDirection.Ascending)

            For i As Integer = 0 To .Rows.Count - 1
                .Rows(i).Cells(0).Value = i + 1
            Next
        End With
    End Sub
    ''' <summary>
    ''' Searches every teacher cell of GridNöbetYerleri for the given name and returns "date - day",
    ''' a line break, then the place name; it returns "" when the name is not found.
    ''' </summary>
    Function SirküNöbetciTarihGünAl(xAdSoyad As String)
        SirküNöbetciTarihGünAl = ""
        With GridNöbetYerleri
            For i As Integer = 1 To .Rows.Count - 1
                For k As Integer = 3 To .ColumnCount - 1
                    If .Rows(i).Cells(k).Value = xAdSoyad Then
                        ' The loop does not stop on a match, so a teacher placed in several slots
                        ' gets the text of the last one scanned (lowest on the grid, then furthest
                        ' right in that row).
                        SirküNöbetciTarihGünAl = .Rows(0).Cells(k).Value & " - " & .Columns(k).HeaderText & vbNewLine & .Rows(i).Cells(2).Value
                    End If
                Next
            Next
        End With
    End Function
    ''' <summary>
    ''' Refreshes the signature list, then writes it to a PDF in the program folder and opens it
    ''' with the system's default viewer.
    ''' </summary>
    Private Sub BtnYazİmzaSirküsü_Click(sender As Object, e As EventArgs) Handles BtnYazİmzaSirküsü.Click
        SirküÖgrtAl()

        Dim FileExists As Boolean
        Dim Sayac As Integer = 0
        Dim PDFPath As String
        Dim PDFPathDosyaİsmi As String = "nöbetimzasirküsü"
' If the old file cannot be deleted, for example while a viewer holds it open, the counter is
' raised and the next name is tried: nöbetimzasirküsü0.pdf, then nöbetimzasirküsü1.pdf, and so on.
REFILE:
        PDFPath = Application.StartupPath & "\" & PDFPathDosyaİsmi & Sayac & ".pdf"
        Try
            FileExists = File.Exists(PDFPath)
            If FileExists = True Then
                File.Delete(PDFPath)
            End If

        Catch ex As Exception
            Sayac = Sayac + 1
            GoTo REFILE
        End Try

        Dim j As Integer = 0
        Call KurumBilgileriYükleme()

        Dim GridKolonSayısı As Integer = GridNöbetSirkü.Columns.Count

        Dim doc As New Document(PageSize.A4, 20.0F, 20.0F, 20.0F, 20.0F)
        ' The writer must be attached to the document before doc.Open, and every Add comes after
        ' that call.
        PdfWriter.GetInstance(doc, New FileStream(PDFPath, FileMode.OpenOrCreate))

        Dim Tablo As New PdfPTable(1)
        Tablo.SpacingAfter = 4.0F
        Tablo.TotalWidth = doc.PageSize.Width - doc.LeftMargin - doc.RightMargin
        Tablo.LockedWidth = True

        Dim FontArial As Double = 15
        Dim FontYazı As Double = 7

        ' Tahoma with IDENTITY_H encoding is embedded so that Turkish letters such as İ and Ş
        ' appear correctly in the PDF.
        Dim tahoma As BaseFont = BaseFont.CreateFont("C:\windows\fonts\tahoma.ttf", BaseFont.IDENTITY_H, BaseFont.EMBEDDED)

        Dim FHeader1 As Font = New Font(tahoma, 16, iTextSharp.text.Font.BOLD)
        Dim FHeader2 As Font = New Font(tahoma, 14, iTextSharp.text.Font.BOLD)
        Dim FHeader4 As Font = New Font(tahoma, 10, iTextSharp.text.Font.BOLD)
        Dim Font0Kk As Font = New Font(tahoma, FontYazı, iTextSharp.text.Font.NORMAL)

        Dim BaslikOku As String
        Dim Hucre As PdfPCell

        BaslikOku = KurumOkulAdı & vbNewLine & " NÖBETÇİ ÖĞRETMEN LİSTESİ"
        Hucre = New PdfPCell(New Phrase(BaslikOku, FHeader2))
        Hucre.VerticalAlignment = Element.ALIGN_MIDDLE
        Hucre.HorizontalAlignment = Element.ALIGN_CENTER
        Hucre.MinimumHeight = 30
        Hucre.BorderWidth = 0.0F
        Tablo.AddCell(Hucre)

        BaslikOku = "İ M Z A   S İ R K Ü S Ü"
        Hucre = New PdfPCell(New Phrase(BaslikOku, FHeader1))
        Hucre.VerticalAlignment = Element.ALIGN_MIDDLE
        Hucre.HorizontalAlignment = Element.ALIGN_CENTER
        Hucre.BorderWidth = 0.0F
        Hucre.MinimumHeight = 40
        Tablo.AddCell(Hucre)

        If doc.IsOpen = False Then doc.Open()
        doc.Add(Tablo)
        Dim Vtablo As PdfPTable
        Vtablo = New PdfPTable(GridKolonSayısı)
        Vtablo.WidthPercentage = 100
        Vtablo.SpacingAfter = 1.0F
        Vtablo.TotalWidth = doc.PageSize.Width - doc.LeftMargin - doc.RightMargin
        Vtablo.LockedWidth = True

        ' Relative column weights: number 1, name 3, duty text 4, any further column 2. With four
        ' columns the total is 10, so the name column gets 30% of the width.
        Dim Hucreler(GridKolonSayısı - 1) As Integer
        For i As Integer = 0 To GridKolonSayısı - 1
            If i = 0 Then
                'SıraNo
                Hucreler(i) = 1
            ElseIf i = 1 Then
                'Öğretmen
                Hucreler(i) = 3
            ElseIf i = 2 Then
                'Nöbet Günü
                Hucreler(i) = 4
            Else
                Hucreler(i) = 2
            End If
        Next
        ' The header table and the data table use the same weights and locked width, so their
        ' columns line up although they are added as separate tables.
        Vtablo.SetWidths(Hucreler)

        Dim NüŞSatır As String = ""
        Dim NüŞBaş As String = ""


        With GridNöbetSirkü

            For j = 0 To .ColumnCount - 1
                NüŞBaş = .Columns(j).HeaderText & ""

                Hucre = New PdfPCell(New Phrase(NüŞBaş.ToString(), FHeader4))
                Hucre.HorizontalAlignment = Element.ALIGN_CENTER
                Hucre.VerticalAlignment = Element.ALIGN_MIDDLE
                Hucre.MinimumHeight = 30
                Hucre.BorderWidth = 0.2F
                Vtablo.AddCell(Hucre)
20:
            Next

            doc.Add(Vtablo)

            'Yazıyı yazmak için
            Dim tablo0kk As PdfPTable
            ' Data rows go into a second table with the same column count and weights as the
            ' header table.
            tablo0kk = New PdfPTable(GridKolonSayısı)

            tablo0kk.TotalWidth = doc.PageSize.Width - doc.LeftMargin - doc.RightMargin
            tablo0kk.LockedWidth = True
            tablo0kk.SpacingAfter = 1
            tablo0kk.SetWidths(Hucreler)

            For i As Integer = 0 To .Rows.Count - 1

                For j = 0 To .ColumnCount - 1

                    NüŞSatır = .Rows(i).Cells(j).Value & ""

                    Hucre = New PdfPCell(New Phrase(NüŞSatır.ToString(), Font0Kk))
                    Hucre.HorizontalAlignment = Element.ALIGN_LEFT
                    Hucre.VerticalAlignment = Element.ALIGN_MIDDLE
                    Hucre.MinimumHeight = FontArial
                    Hucre.BorderWidth = 0.2F
                    tablo0kk.AddCell(Hucre)
                Next
            Next

            doc.Add(tablo0kk)
        End With

        doc.Close()
        Process.Start(PDFPath)
100:
    End Sub

    ''' <summary>
    ''' Fills every open slot of GridNöbetYerleri from GridÖgretmenler by matching day header and
    ''' place code, and colours it by the returned status.
    ''' </summary>
    Private Sub BtnNöbetYerlestir_Click(sender As Object, e As EventArgs) Handles BtnNöbetYerlestir.Click
        With GridNöbetYerleri
            Dim BnNbtKodu As String
            Dim BnNbtGünü As String

            For i As Integer = 1 To .Rows.Count - 1
                For k As Integer = 3 To .ColumnCount - 1
                    BnNbtKodu = .Rows(i).Cells(1).Value
                    BnNbtGünü = .Columns(k).HeaderText
                    If .Rows(i).Cells(k).Value = "x" Or .Rows(i).Cells(k).Value = "X" Then Continue For
                    ' NöbetçiÖgretmenAl also sets NbtDrum, so the colour decision on the next line
                    ' must come right after this call; a slot with no match gets "" and a white
                    ' background.
                    .Rows(i).Cells(k).Value = NöbetçiÖgretmenAl(BnNbtGünü, BnNbtKodu)

                    If NbtDrum = "SABİT" Then .Rows(i).Cells(k).Style.BackColor = Color.LightCoral Else .Rows(i).Cells(k).Style.BackColor = Color.White

                Next
            Next
        End With
    End Sub
    ''' <summary>
    ''' Returns the name of the first teacher row whose day (column 3) and place code (column 6)
    ''' both match, and leaves that row's status in NbtDrum, or "" for both when none matches.
    ''' </summary>
    Function NöbetçiÖgretmenAl(xNbtGünü As String, xNbtKodu As String) As String
        NöbetçiÖgretmenAl = ""
        NbtDrum = ""
        With GridÖgretmenler
            For i As Integer = 0 To .Rows.Count - 1
                If .Rows(i).Cells(3).Value = xNbtGünü And .Rows(i).Cells(6).Value = xNbtKodu Then
                    NöbetçiÖgretmenAl = .Rows(i).Cells(2).Value
                    NbtDrum = .Rows(i).Cells(5).Value
                    Exit For
                End If
            Next
        End With
    End Function

    Private Sub GridHaftalar_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles GridHaftalar.CellContentClick

    End Sub

    ''' <summary>
    ''' CellPainting fires for each cell on every repaint, so RBtnHaftaGöster runs many times per
    ''' redraw.
    ''' </summary>
    Private Sub GridHaftalar_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles GridHaftalar.CellPainting
        Call RBtnHaftaGöster()
    End Sub
    ''' <summary>
    ''' BtnGöster likewise runs once for each painted cell of the placement grid.
    ''' </summary>
    Private Sub GridNöbetYerleri_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles GridNöbetYerleri.CellPainting
        Call BtnGöster()
    End Sub
    Private Sub GridNöbetciMüdYrd_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles GridNöbetciMüdYrd.CellContentClick

    End Sub

    ''' <summary>
    ''' Rebuilds the duty columns of GridÖgretmenler from the placement grid, then writes every
    ''' teacher row to the Nöbetler table.
    ''' </summary>
    Private Sub BtnDatayaAktar_Click(sender As Object, e As EventArgs) Handles BtnDatayaAktar.Click
        With GridÖgretmenler
            For i As Integer = 0 To .Rows.Count - 1
                ' Clearing first means a teacher who no longer appears in any slot is stored with
                ' empty duty fields.
                .Rows(i).Cells(3).Value = ""
                .Rows(i).Cells(4).Value = ""
                .Rows(i).Cells(5).Value = ""
                .Rows(i).Cells(6).Value = ""
            Next
            Application.DoEvents()

        End With

        With GridNöbetYerleri
            Dim DegGünü As String
            Dim DegKodu As String
            Dim DegAdSoyad As String
            Dim DegYeri As String
            Dim DegDurum As String
            ' Slots are visited row by row, left to right, so a teacher placed in several slots
            ' keeps only the last one visited.
            For i As Integer = 1 To .Rows.Count - 1
                For k As Integer = 3 To .ColumnCount - 1
                    If .Rows(i).Cells(k).Value = "x" Or .Rows(i).Cells(k).Value = "X" Then Continue For
                    DegKodu = .Rows(i).Cells(1).Value
                    DegYeri = .Rows(i).Cells(2).Value
                    DegGünü = .Columns(k).HeaderText
                    DegAdSoyad = .Rows(i).Cells(k).Value
                    DegDurum = "DÖNERLİ"
                    ' Fixed status comes only from the LightCoral background set by the fixing
                    ' handler or by BtnNöbetYerlestir.
                    If .Rows(i).Cells(k).Style.BackColor = Color.LightCoral Then DegDurum = "SABİT"

                    ' Only the first teacher row with a matching name is updated; teachers are
                    ' matched by name alone.
                    For z As Integer = 0 To GridÖgretmenler.Rows.Count - 1
                        If GridÖgretmenler.Rows(z).Cells(2).Value = DegAdSoyad Then
                            GridÖgretmenler.Rows(z).Cells(3).Value = DegGünü
                            GridÖgretmenler.Rows(z).Cells(4).Value = DegYeri
                            GridÖgretmenler.Rows(z).Cells(5).Value = DegDurum
                            GridÖgretmenler.Rows(z).Cells(6).Value = DegKodu
                            Exit For
                        End If
                    Next
                Next
            Next
        End With
        Application.DoEvents()
        NöbetleriDatayaAktar()
        MsgBox("Nöbetler Dataya Aktarıldı. ", vbInformation, "BİLGİ")
    End Sub
    ''' <summary>
    ''' For each teacher row, deletes that teacher's Nöbetler records by code and name, then inserts
    ''' one new record with the grid's duty fields.
    ''' </summary>
    Sub NöbetleriDatayaAktar()
        For i As Integer = 0 To GridÖgretmenler.Rows.Count - 1
            'Tablo temizleniyor.
            rs1 = New ADODB.Recordset
            ' Single quotes are doubled inside the literals so that names containing an apostrophe
            ' still form valid SQL.
            Dim dSQL As String = "delete from Nöbetler where kod='" & Replace(GridÖgretmenler.Rows(i).Cells(1).Value & "", "'", "''") & "' and adsoyad='" & Replace(GridÖgretmenler.Rows(i).Cells(2).Value & "", "'", "''") & "'"
            rs1.Open(dSQL, conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            rs1 = Nothing

            rs0 = New ADODB.Recordset
            ' After the delete this query returns no rows; it is opened only to get an updatable
            ' recordset for AddNew.
            Dim SSQL As String = "Select * from Nöbetler where kod='" & Replace(GridÖgretmenler.Rows(i).Cells(1).Value & "", "'", "''") & "' and adsoyad='" & Replace(GridÖgretmenler.Rows(i).Cells(2).Value & "", "'", "''") & "'"
            rs0.Open(SSQL, conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

            rs0.AddNew()
            rs0.Fields("kod").Value = GridÖgretmenler.Rows(i).Cells(1).Value
            rs0.Fields("adsoyad").Value = GridÖgretmenler.Rows(i).Cells(2).Value

            rs0.Fields("nöbetgünü").Value = GridÖgretmenler.Rows(i).Cells(3).Value
            rs0.Fields("nyeri").Value = GridÖgretmenler.Rows(i).Cells(4).Value
            rs0.Fields("ndurum").Value = GridÖgretmenler.Rows(i).Cells(5).Value
            rs0.Fields("nkodu").Value = GridÖgretmenler.Rows(i).Cells(6).Value

            rs0.Update()
            rs0.Close() : rs0 = Nothing
        Next
    End Sub
    ''' <summary>
    ''' After confirmation, deletes the stored placements for every filled, open slot of the
    ''' displayed week, by that column's date and the row's place code.
    ''' </summary>
    Private Sub BUHAFTAYISİLToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BUHAFTAYISİLToolStripMenuItem.Click
        If MsgBox("Tablodaki KAYITLI nöbetler silinecek. Emin misiniz?", vbQuestion + vbYesNo, "SİLME ONAYI") = vbYes Then
            With GridNöbetYerleri
                For i As Integer = 1 To .Rows.Count - 1
                    For k As Integer = 3 To .ColumnCount - 1
                        If .Rows(i).Cells(k).Value = "" Then Continue For
                        If .Rows(i).Cells(k).Value = "x" Or .Rows(i).Cells(k).Value = "X" Then Continue For
                        Call NöbetYeriTarihSil(.Rows(0).Cells(k).Value, .Rows(i).Cells(1).Value)
                    Next
                Next
            End With
            Call TabloNöbetçiAl()
        End If
    End Sub
    ''' <summary>
    ''' After confirmation, deletes NöbetYeritarih rows for every date in the range covered by
    ''' GridHaftalar except the seven dates of the displayed week.
    ''' </summary>
    Private Sub BUHAFTAHARİÇDİĞERHAFTALARISİLToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BUHAFTAHARİÇDİĞERHAFTALARISİLToolStripMenuItem.Click
        If MsgBox(HaftaAdi & " hariç diğer haftalardaki KAYITLI nöbetler silinecek. Emin misiniz?", vbQuestion + vbYesNo, "SİLME ONAYI") = vbYes Then
            With GridNöbetYerleri
                ' Columns 3 to 9 of row 0 are expected to hold the seven dates of the displayed
                ' week.
                Dim PazartesiT As Date = .Rows(0).Cells(3).Value
                Dim SalıT As Date = .Rows(0).Cells(4).Value
                Dim ÇarşambaT As Date = .Rows(0).Cells(5).Value
                Dim PerşembeT As Date = .Rows(0).Cells(6).Value
                Dim CumaT As Date = .Rows(0).Cells(7).Value
                Dim CumartesiT As Date = .Rows(0).Cells(8).Value
                Dim PazarT As Date = .Rows(0).Cells(9).Value

                ' The range ends at the last non-empty cell of GridHaftalar row 1 and starts at
                ' row 0, column 0.
                Dim BitTarih As String = GridHaftalar.Rows(1).Cells(0).Value.ToString()
                For k As Integer = 0 To GridHaftalar.ColumnCount - 1
                    If GridHaftalar.Rows(1).Cells(k).Value <> "" Then BitTarih = GridHaftalar.Rows(1).Cells(k).Value.ToString
                Next
                Dim BitTarihT As Date = Convert.ToDateTime(BitTarih)
                Dim BasTarihT As Date = Convert.ToDateTime(GridHaftalar.Rows(0).Cells(0).Value.ToString())
                While True
                    ' Converting through "dd.MM.yyyy" text drops any time of day, so the
                    ' comparisons with the week's dates below match on the calendar day.
                    BasTarihT = Format(BasTarihT, "dd.MM.yyyy")
                    If BasTarihT = PazartesiT Or BasTarihT = SalıT Or BasTarihT = ÇarşambaT Or BasTarihT = PerşembeT Or BasTarihT = CumaT Or BasTarihT = CumartesiT Or BasTarihT = PazarT Then

                    Else
                        Dim filtre As String = "delete from NöbetYeritarih where tarih='" & BasTarihT & "'"

                        rs1 = New ADODB.Recordset
                        rs1.Open(filtre, conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                        rs1 = Nothing
                    End If
                    ' The end check follows the step, so the loop always handles the start date,
                    ' even when it is after the end date.
                    BasTarihT = DateAdd("d", 1, BasTarihT)
                    If BasTarihT > BitTarihT Then Exit While
                End While
            End With
            Call TabloNöbetçiAl()
        End If
    End Sub
    ''' <summary>
    ''' Both left and right clicks open the delete menu at the mouse cursor instead of running a
    ''' delete directly.
    ''' </summary>
    Private Sub BtnSilÖgrt_MouseClick(sender As Object, e As MouseEventArgs) Handles BtnSilÖgrt.MouseClick
        If e.Button = MouseButtons.Left Or e.Button = MouseButtons.Right Then
            MenuNöbetSil.Show(System.Windows.Forms.Control.MousePosition)
        End If

    End Sub
    ''' <summary>
    ''' Saves through KaydetMüdYrd, then confirms with a message.
    ''' </summary>
    Private Sub BtnKaydet2_Click(sender As Object, e As EventArgs) Handles BtnKaydet2.Click
        KaydetMüdYrd()
        MsgBox("Kayıt tamamlandı. ", vbInformation, "BİLGİ")
    End Sub

    Private Sub GridHaftalarDönem_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles GridHaftalarDönem.CellContentClick

    End Sub
End Class
