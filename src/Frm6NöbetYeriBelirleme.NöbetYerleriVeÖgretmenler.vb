' Fills and lays out the grids of the duty-place form from database tables, using ADO recordsets.
' NöbetYeriAl and NöbetYerleriEkle both turn each NöbetYerleri record into as many rows as the
' largest of its seven weekday counts. Each row is keyed by the place's sıra followed by the slot
' number. NöbetYerleriEkle also crosses out day cells where a slot does not exist and keeps
' GridNöbetTablosu supplied with one row per place label. ÖgretmenYükle lists the teachers and,
' for each one, calls NöbetGünüAl, which hands its findings back through the shared NbtGünü,
' NbtYeri, NbtDrum and NbtYerKodu values. BtnGöster places a pair of buttons over each weekday
' column header; all queries share conn and reuse the rs and rs0 recordset variables.
Imports System.ComponentModel

Partial Public Class Frm6NöbetYeriBelirleme
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lays a left (BtnAsagi…) and a right (BtnYukari…) button over the headers of weekday columns
    ''' 3 to 9, each button half the header's width and height. GetColumnDisplayRectangle gives the
    ''' column's position inside the grid, so the grid's own Location is added to place the buttons
    ''' in the grid's parent; the extra 2 pixels drop them just below the top edge. Positions come
    ''' from the current scroll and column widths, so they follow the columns only when this is
    ''' called again.
    ''' </summary>
    Sub BtnGöster()
        Dim xKonum As New Point
        Dim xBoyut As New Size
        Dim i% = 0
        With Me.GridNöbetYerleri
            If .Columns.Count < 3 Then Exit Sub
            '-Sol
            i = 3 'Pzt
            xKonum = .GetColumnDisplayRectangle(i, False).Location
            xKonum.X += .Location.X
            xKonum.Y += .Location.Y + 2
            ' Dividing with / gives a Double that is rounded to Integer, with ties going to the
            ' even number: a 75 by 25 header yields a 38 by 12 button.
            xBoyut.Height = .Columns(i).HeaderCell.Size.Height / 2
            xBoyut.Width = .Columns(i).HeaderCell.Size.Width / 2
            BtnAsagiPZT.Location = xKonum
            BtnAsagiPZT.Size = xBoyut
            '-Sağ
            xKonum = .GetColumnDisplayRectangle(i, False).Location
            ' The right button starts half a header width further right, so it begins where the
            ' left button ends, give or take a pixel of rounding.
            xKonum.X += .Location.X + .Columns(i).HeaderCell.Size.Width / 2
            xKonum.Y += .Location.Y + 2
            xBoyut.Height = .Columns(i).HeaderCell.Size.Height / 2
            xBoyut.Width = .Columns(i).HeaderCell.Size.Width / 2
            BtnYukariPZT.Location = xKonum
            BtnYukariPZT.Size = xBoyut

            i = 4 'Sal
            xKonum = .GetColumnDisplayRectangle(i, False).Location
            xKonum.X += .Location.X
            xKonum.Y += .Location.Y + 2
            xBoyut.Height = .Columns(i).HeaderCell.Size.Height / 2
            xBoyut.Width = .Columns(i).HeaderCell.Size.Width / 2
            BtnAsagiSAL.Location = xKonum
            BtnAsagiSAL.Size = xBoyut
            xKonum = .GetColumnDisplayRectangle(i, False).Location
            xKonum.X += .Location.X + .Columns(i).HeaderCell.Size.Width / 2
            xKonum.Y += .Location.Y + 2
            xBoyut.Height = .Columns(i).HeaderCell.Size.Height / 2
            xBoyut.Width = .Columns(i).HeaderCell.Size.Width / 2
            BtnYukariSAL.Location = xKonum
            BtnYukariSAL.Size = xBoyut

            i = 5 'Çar
            xKonum = .GetColumnDisplayRectangle(i, False).Location
            xKonum.X += .Location.X
            xKonum.Y += .Location.Y + 2
            xBoyut.Height = .Columns(i).HeaderCell.Size.Height / 2
            xBoyut.Width = .Columns(i).HeaderCell.Size.Width / 2
            BtnAsagiCAR.Location = xKonum
            BtnAsagiCAR.Size = xBoyut
            xKonum = .GetColumnDisplayRectangle(i, False).Location
            xKonum.X += .Location.X + .Columns(i).HeaderCell.Size.Width / 2
            xKonum.Y += .Location.Y + 2
            xBoyut.Height = .Columns(i).HeaderCell.Size.Height / 2
            xBoyut.Width = .Columns(i).HeaderCell.Size.Width / 2
            BtnYukariCAR.Location = xKonum
            BtnYukariCAR.Size = xBoyut

            i = 6 'Per
            xKonum = .GetColumnDisplayRectangle(i, False).Location
            xKonum.X += .Location.X
            xKonum.Y += .Location.Y + 2
            xBoyut.Height = .Columns(i).HeaderCell.Size.Height / 2
            xBoyut.Width = .Columns(i).HeaderCell.Size.Width / 2
            BtnAsagiPER.Location = xKonum
            BtnAsagiPER.Size = xBoyut
            xKonum = .GetColumnDisplayRectangle(i, False).Location
            xKonum.X += .Location.X + .Columns(i).HeaderCell.Size.Width / 2
            xKonum.Y += .Location.Y + 2
            xBoyut.Height = .Columns(i).HeaderCell.Size.Height / 2
            xBoyut.Width = .Columns(i).HeaderCell.Size.Width / 2
            BtnYukariPER.Location = xKonum
            BtnYukariPER.Size = xBoyut

            i = 7 'Cum
            xKonum = .GetColumnDisplayRectangle(i, False).Location
            xKonum.X += .Location.X
            xKonum.Y += .Location.Y + 2
            xBoyut.Height = .Columns(i).HeaderCell.Size.Height / 2
            xBoyut.Width = .Columns(i).HeaderCell.Size.Width / 2
            BtnAsagiCUM.Location = xKonum
            BtnAsagiCUM.Size = xBoyut
            xKonum = .GetColumnDisplayRectangle(i, False).Location
            xKonum.X += .Location.X + .Columns(i).HeaderCell.Size.Width / 2
            xKonum.Y += .Location.Y + 2
            xBoyut.Height = .Columns(i).HeaderCell.Size.Height / 2
            xBoyut.Width = .Columns(i).HeaderCell.Size.Width / 2
            BtnYukariCUM.Location = xKonum
            BtnYukariCUM.Size = xBoyut

            i = 8 'Cmt
            xKonum = .GetColumnDisplayRectangle(i, False).Location
            xKonum.X += .Location.X
            xKonum.Y += .Location.Y + 2
            xBoyut.Height = .Columns(i).HeaderCell.Size.Height / 2
            xBoyut.Width = .Columns(i).HeaderCell.Size.Width / 2
            BtnAsagiCMT.Location = xKonum
            BtnAsagiCMT.Size = xBoyut
            xKonum = .GetColumnDisplayRectangle(i, False).Location
            xKonum.X += .Location.X + .Columns(i).HeaderCell.Size.Width / 2
            xKonum.Y += .Location.Y + 2
            xBoyut.Height = .Columns(i).HeaderCell.Size.Height / 2
            xBoyut.Width = .Columns(i).HeaderCell.Size.Width / 2
            BtnYukariCMT.Location = xKonum
            BtnYukariCMT.Size = xBoyut

            i = 9 'Paz
            xKonum = .GetColumnDisplayRectangle(i, False).Location
            xKonum.X += .Location.X
            xKonum.Y += .Location.Y + 2
            xBoyut.Height = .Columns(i).HeaderCell.Size.Height / 2
            xBoyut.Width = .Columns(i).HeaderCell.Size.Width / 2
            BtnAsagiPAZ.Location = xKonum
            BtnAsagiPAZ.Size = xBoyut
            xKonum = .GetColumnDisplayRectangle(i, False).Location
            xKonum.X += .Location.X + .Columns(i).HeaderCell.Size.Width / 2
            xKonum.Y += .Location.Y + 2
            xBoyut.Height = .Columns(i).HeaderCell.Size.Height / 2
            xBoyut.Width = .Columns(i).HeaderCell.Size.Width / 2
            BtnYukariPAZ.Location = xKonum
            BtnYukariPAZ.Size = xBoyut

        End With
    End Sub

    Sub NöbetYeriAl() 'Önce NöbetYerleri yüklenir

        'Nöbet Yerleri kutusunun sütün sayısını bulmak için (Pzt, Sal,...Paz)
        Dim x1 As DataGridView
        ' x1 is only a short name for GridYerler; setting it to Nothing at the end leaves the grid
        ' untouched.
        x1 = GridYerler

        'Nöbet yerlerini sırayla getirir.
        rs = New ADODB.Recordset
        Dim ss As String
        ss = "Select * from NöbetYerleri"
        rs.Open(ss, conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        ' An empty recordset is at EOF as soon as it is opened, so no rows are added.
        If rs.EOF And rs.EOF Then
        Else
            rs.MoveFirst()
            While Not rs.EOF
                ' xsıra - 1 is used as the index of each row just added, and the same number is
                ' written into its first cell.
                Dim xsıra As Integer = x1.Rows.Count + 1
                Dim i As Integer
                'Sütün sayısı belirleniyor.
                i = 1
                If Val(rs.Fields("PAZARTESİ").Value & "") > i Then i = Val(rs.Fields("PAZARTESİ").Value & "")
                If Val(rs.Fields("SALI").Value & "") > i Then i = Val(rs.Fields("SALI").Value & "")
                If Val(rs.Fields("ÇARŞAMBA").Value & "") > i Then i = Val(rs.Fields("ÇARŞAMBA").Value & "")
                If Val(rs.Fields("PERŞEMBE").Value & "") > i Then i = Val(rs.Fields("PERŞEMBE").Value & "")
                If Val(rs.Fields("CUMA").Value & "") > i Then i = Val(rs.Fields("CUMA").Value & "")
                If Val(rs.Fields("CUMARTESİ").Value & "") > i Then i = Val(rs.Fields("CUMARTESİ").Value & "")
                If Val(rs.Fields("PAZAR").Value & "") > i Then i = Val(rs.Fields("PAZAR").Value & "")
                For j As Integer = 1 To i
                    Dim Newrws1 As String() = New String() {(xsıra - 1).ToString} '- Boş
                    x1.Rows.Add(Newrws1)
                    ' The code is the place's sıra with the slot number appended as text: sıra 4
                    ' gives codes 41, 42 and 43, and column 2 reads "4) " followed by the place
                    ' name.
                    x1.Rows(xsıra - 1).Cells(1).Value = rs.Fields("sıra").Value & j
                    x1.Rows(xsıra - 1).Cells(2).Value = rs.Fields("sıra").Value & ") " & rs.Fields("yeradı").Value & ""
                    xsıra = xsıra + 1
                Next
                rs.MoveNext()
            End While
        End If

        rs.Close()
        rs = Nothing

        ' Sorting on the code column groups each place's slots in code order, whatever order the
        ' recordset returned.
        x1.Sort(x1.Columns(1), ListSortDirection.Ascending)
        x1 = Nothing
    End Sub
    ''' <summary>
    ''' Builds GridNöbetYerleri with a frozen caption row first, then one row per place slot as in
    ''' NöbetYeriAl, with day cells crossed out where the place has fewer slots that day. It adds
    ''' any missing place label to GridNöbetTablosu and ends by appending the deputy-principal row
    ''' there. Row 0 is frozen as the caption row, so the grid must be empty when this runs.
    ''' </summary>
    Sub NöbetYerleriEkle()
        Dim satir As Integer
        Dim rd As String()

        'Nöbet Yerleri kutusunun sütün sayısını bulmak için (Pzt, Sal,...Paz) 
        With Me.GridNöbetYerleri
            Dim xsıra As Integer = .Rows.Count + 1
            Dim Newrws As String() = New String() {xsıra.ToString} '- Boş
            .Rows.Add(Newrws)
            .Rows(xsıra - 1).Cells(0).Value = "SIRA"
            .Rows(xsıra - 1).Cells(1).Value = "YER KODU"
            .Rows(xsıra - 1).Cells(2).Value = "NÖBET YERİ"
            .Rows(xsıra - 1).DefaultCellStyle.BackColor = Color.LightBlue
            .Rows(0).Frozen = True '- Başlık satırı: HeaderText başlıkları ilk satıra yazılır. Bu satır dondurulur.
            Dim ss As String
            ' Weekday columns start at index 3. Their header texts are copied into the caption row
            ' and later used as recordset field names, so each must match a NöbetYerleri column
            ' name exactly.
            For i As Integer = 3 To .ColumnCount - 1
                .Rows(0).Cells(i).Value = .Columns(i).HeaderText
            Next

            ' Recomputed after the caption row was added, so the first place row follows it.
            xsıra = .Rows.Count + 1

            'Nöbet Yerlerini sırayla getirir.
            rs = New ADODB.Recordset
            Dim k%
            ss = "Select * from NöbetYerleri"
            rs.Open(ss, conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            If rs.EOF And rs.EOF Then
            Else
                rs.MoveFirst()
                While Not rs.EOF
                    'Getirilen yerdeki gün sayısı bulunacak. (Ör: PZT SAL PER 3 ise k = 1, 2, 3 sırayla artar)
                    'Önce sütün sayısı belirleniyor.
                    Dim i As Integer
                    i = 1
                    If Val(rs.Fields("PAZARTESİ").Value & "") > i Then i = Val(rs.Fields("PAZARTESİ").Value & "")
                    If Val(rs.Fields("SALI").Value & "") > i Then i = Val(rs.Fields("SALI").Value & "")
                    If Val(rs.Fields("ÇARŞAMBA").Value & "") > i Then i = Val(rs.Fields("ÇARŞAMBA").Value & "")
                    If Val(rs.Fields("PERŞEMBE").Value & "") > i Then i = Val(rs.Fields("PERŞEMBE").Value & "")
                    If Val(rs.Fields("CUMA").Value & "") > i Then i = Val(rs.Fields("CUMA").Value & "")
                    If Val(rs.Fields("CUMARTESİ").Value & "") > i Then i = Val(rs.Fields("CUMARTESİ").Value & "")
                    If Val(rs.Fields("PAZAR").Value & "") > i Then i = Val(rs.Fields("PAZAR").Value & "")
                    ' k is the slot number within the place, running from 1 up to the largest day
                    ' count.
                    For k = 1 To i
                        rd = New String() {(xsıra - 1).ToString} '- Boş
                        .Rows.Add(rd)
                        .Rows(xsıra - 1).Cells(1).Value = rs.Fields("sıra").Value & k
                        .Rows(xsıra - 1).Cells(2).Value = rs.Fields("sıra").Value & ") " & rs.Fields("yeradı").Value & ""

                        '## Bu yer Nöbet Tablosunda yoksa sonuna eklenir
                        For s As Integer = 0 To GridNöbetTablosu.Rows.Count - 1
                            If GridNöbetTablosu.Rows(s).Cells(1).Value = rs.Fields("sıra").Value & ") " & rs.Fields("yeradı").Value & "" Then
                                GoTo SonrakiKolon
                            End If
                        Next s
                        ' New GridNöbetTablosu rows get a 1-based number in their first cell,
                        ' unlike GridNöbetYerleri rows, which get xsıra - 1.
                        Dim xsıra2 As Integer = GridNöbetTablosu.Rows.Count + 1
                        Dim Newrws1 As String() = New String() {(xsıra2).ToString} '- Boş
                        GridNöbetTablosu.Rows.Add(Newrws1)
                        GridNöbetTablosu.Rows(xsıra2 - 1).Cells(1).Value = rs.Fields("sıra").Value & ") " & rs.Fields("yeradı").Value & ""
SonrakiKolon:               'Bu yer tabloda varsa eklemeden geçilir.

                        ' Columns 0 to 2 are painted light blue. A day column gets a gray X when
                        ' that day's count is below k. Example: with PAZARTESİ 3 and SALI 1, the
                        ' SALI cell is crossed out for k = 2 and k = 3, while PAZARTESİ stays open
                        ' on all three rows.
                        For p As Integer = 0 To .ColumnCount - 1 '- Pzt-Paz X Yazılanlar
                            If p > 2 Then
                                If Val(rs.Fields(.Columns(p).HeaderText).Value & "") < k Then ' Fazladan nöbet günleri eklenmesin diye kontrol
                                    .Rows(xsıra - 1).Cells(p).Value = "X"
                                    .Rows(xsıra - 1).Cells(p).Style.BackColor = Color.Gray
                                End If
                            Else
                                .Rows(xsıra - 1).Cells(p).Style.BackColor = Color.LightBlue
                            End If
                        Next
                        xsıra = xsıra + 1
                    Next
                    rs.MoveNext()
                End While
            End If

            rs.Close()
            rs = Nothing

            'Sütunlar sıralamaya kapatılır
            For x As Integer = 0 To .ColumnCount - 1
                .Columns(x).SortMode = DataGridViewColumnSortMode.NotSortable
            Next
        End With

        'Nöbet tablosunun sonuna nöbetçi müdür yardımcısı eklenir
        satir = GridNöbetTablosu.Rows.Count + 1
        rd = New String() {(satir).ToString}
        GridNöbetTablosu.Rows.Add(rd)
        GridNöbetTablosu.Rows(satir - 1).Cells(1).Value = "NÖBETÇİ MÜDÜR YARDIMCISI"
    End Sub

    ''' <summary>
    ''' Rebuilds GridÖgretmenler from Ögretmenler with one row per teacher whose görev does not
    ''' begin with "Müdür". Columns 3 to 6 hold the duty day, place, status and place code, and the
    ''' row colour shows the status.
    ''' </summary>
    Sub ÖgretmenYükle()
        Dim satır As Integer
        Dim R1() As String

        With Me.GridÖgretmenler
            ' Clearing first rebuilds the grid from scratch, and satır counts on from whatever
            ' rows remain after the clear.
            .Rows.Clear()
            satır = .Rows.Count + 1
            rs = New ADODB.Recordset
            Dim ss As String
            ss = "Select * from Ögretmenler"
            rs.Open(ss, conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            If rs.EOF And rs.EOF Then
            Else
                rs.MoveFirst()
                Do While Not rs.EOF
                    ' Mid from position 1 with length 5 compares the first five characters, so any
                    ' görev beginning with "Müdür" is skipped, including longer titles. Skipped
                    ' records jump past the satır increment, so numbering has no gaps.
                    If Mid(rs.Fields("görev").Value & "", 1, 5) = "Müdür" Then
                        GoTo Sonraki
                    End If
                    R1 = New String() {(satır).ToString}
                    .Rows.Add(R1)
                    .Rows(satır - 1).Cells(1).Value = rs.Fields("kod").Value & ""
                    .Rows(satır - 1).Cells(2).Value = rs.Fields("adsoyad").Value & ""

                    ' NöbetGünüAl returns nothing itself. It sets NbtGünü, NbtYeri, NbtDrum and
                    ' NbtYerKodu, which are read here before the next teacher's call overwrites
                    ' them.
                    NöbetGünüAl(rs.Fields("kod").Value & "", rs.Fields("adsoyad").Value & "")
                    .Rows(satır - 1).Cells(3).Value = NbtGünü
                    .Rows(satır - 1).Cells(4).Value = NbtYeri
                    .Rows(satır - 1).Cells(5).Value = NbtDrum
                    .Rows(satır - 1).Cells(6).Value = NbtYerKodu
                    ' An empty status is shown as DÖNERLİ.
                    If NbtDrum = "" Then
                        .Rows(satır - 1).Cells(5).Value = "DÖNERLİ"
                    End If
                    ' A teacher with no duty day is shown in yellow, and the status is cleared
                    ' even if DÖNERLİ was just written. The SABİT check comes after this, so its
                    ' colour replaces the yellow or white.
                    If .Rows(satır - 1).Cells(3).Value = "" Or .Rows(satır - 1).Cells(3).Value = "Nöbet tutmuyor" Then
                        .Rows(satır - 1).DefaultCellStyle.BackColor = Color.Yellow
                        .Rows(satır - 1).Cells(5).Value = "" 'Nöbeti yoksa DÖNERLİ yazmasın, Toplu Yekleme'de sıkıntı doğuruyor.(Rota'da)
                    Else
                        .Rows(satır - 1).DefaultCellStyle.BackColor = Color.White
                    End If
                    If NbtDrum = "SABİT" Then .Rows(satır - 1).DefaultCellStyle.BackColor = Color.LightCoral
                    satır = satır + 1
Sonraki:            'Müdür ve Müdür Yardımcıları atlanır
                    rs.MoveNext()
                Loop
            End If

            rs.Close()
            rs = Nothing

        End With
    End Sub

    ''' <summary>
    ''' Looks up the teacher's record in Nöbetler by both kod and adsoyad and copies four of its
    ''' fields into the shared Nbt values. It uses rs0 rather than rs because ÖgretmenYükle is still
    ''' looping over rs when it calls this.
    ''' </summary>
    Sub NöbetGünüAl(xÖgrtKod As String, xAdSoyad As String)
        ' Reset first so a teacher with no Nöbetler record gets empty values instead of the
        ' previous teacher's.
        NbtGünü = ""
        NbtYeri = ""
        NbtDrum = ""
        NbtYerKodu = ""

        rs0 = New ADODB.Recordset
        Dim ss As String
        ' Single quotes in the values are doubled so that names containing an apostrophe still
        ' form valid SQL string literals.
        ss = "Select * from Nöbetler where kod='" & Replace(xÖgrtKod, "'", "''") & "' and adsoyad='" & Replace(xAdSoyad, "'", "''") & "'"
        rs0.Open(ss, conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        If rs0.EOF And rs0.EOF Then
        Else
            rs0.MoveFirst()
            Do While Not rs0.EOF
                NbtGünü = rs0.Fields("nöbetgünü").Value & ""
                NbtYeri = rs0.Fields("nyeri").Value & ""
                NbtDrum = rs0.Fields("ndurum").Value & ""
                NbtYerKodu = rs0.Fields("nkodu").Value & ""
                ' Only the first matching record is read; Exit Do leaves after one pass, so any
                ' further matches are ignored.
                Exit Do
            Loop
        End If

        rs0.Close()
        rs0 = Nothing

    End Sub

End Class
