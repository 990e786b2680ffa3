' Splits a date range into Monday-to-Sunday weeks, lets the user pick one week, and edits that
' week's duty assignments. HaftaYükle puts each week's start and end into a GridHaftalar column,
' enables the radio button for that week and marks the matching rows in GridHaftalarDönem.
' Choosing a week fills GridNöbetYerleri and GridNöbetciMüdYrd from the NöbetYeritarih table
' through NöbetciÖgretmen. In GridNöbetYerleri, places are rows, dates are in row 0 and the days
' start at column 3; GridNöbetciMüdYrd has one row per day. Clicks link a GridNöbetYerleri cell to
' its teacher's row in GridÖgretmenler through the shared fields NbtÖgrt, NbtGünü, NbtYeri,
' NbtDrum and NbtYerKodu, and a double-click places or removes a teacher in both grids. Saving
' writes every GridÖgretmenler row to the nöbetler table through the shared conn and rs1.
Imports ADODB
Partial Public Class Frm6NöbetYeriBelirleme
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Walks the range one day at a time and closes a week on each Sunday (Weekday 7 when Monday is
    ''' day 1) or on the last date. Each closed week's start and end go into the next GridHaftalar
    ''' column. Example: Wed 3rd to Tue 16th gives the columns Wed 3–Sun 7, Mon 8–Sun 14 and Mon
    ''' 15–Tue 16, so only the first and last weeks can be partial.
    ''' </summary>
    Sub HaftaYükle(ByVal xİlkTarih As Date, ByVal xSontarih As Date)
        Dim döngüTarihi As Date
        Dim xHaftaİlkTarih As Date
        Dim xHaftaSonTarih As Date
        Dim xColumnCount As Integer
        TBindex = 0
        ' Must run first: it rebuilds GridHaftalar as two blank rows, row 0 for week starts and
        ' row 1 for week ends, which the loop below fills.
        RBTNenbFalse()
        With GridHaftalar
            xHaftaİlkTarih = xİlkTarih
            xHaftaSonTarih = xSontarih
            döngüTarihi = xİlkTarih
            ' Turns the date into dd.MM.yyyy text and back, which leaves only the day part for the
            ' comparisons below.
            döngüTarihi = Format(döngüTarihi, "dd.MM.yyyy")
            GünNo = Weekday(döngüTarihi, FirstDayOfWeek.Monday)
            ' The first week starts on the first date even when that date is not a Monday.
            xHaftaİlkTarih = döngüTarihi
            xColumnCount = 1
            Do
                ' Each Monday opens a new week.
                If GünNo = 1 Then xHaftaİlkTarih = döngüTarihi
                If döngüTarihi = xSontarih.Date OrElse GünNo = 7 Then
                    If GünNo = 1 Then xHaftaİlkTarih = döngüTarihi
                    xHaftaSonTarih = döngüTarihi
                    GridHaftalar.Rows(0).Cells(xColumnCount - 1).Value = xHaftaİlkTarih.ToShortDateString
                    GridHaftalar.Rows(1).Cells(xColumnCount - 1).Value = xHaftaSonTarih.ToShortDateString
                    ' Only columns 1 to 6 have a radio button to enable.
                    Select Case xColumnCount
                        Case 1 : RBTNhafta1.Enabled = True
                        Case 2 : RBTNhafta2.Enabled = True
                        Case 3 : RBTNhafta3.Enabled = True
                        Case 4 : RBTNhafta4.Enabled = True
                        Case 5 : RBTNhafta5.Enabled = True
                        Case 6 : RBTNhafta6.Enabled = True
                    End Select
                    xColumnCount = xColumnCount + 1
                End If
                ' The range end is checked both before and after the one-day step, so the walk
                ' stops on the last day whether or not xSontarih carries a time of day.
                If döngüTarihi = xSontarih Then Exit Do
                döngüTarihi = DateAdd("d", 1, döngüTarihi)
                If döngüTarihi > xSontarih Then Exit Do
                döngüTarihi = Format(döngüTarihi, "dd.MM.yyyy")
                GünNo = Weekday(döngüTarihi, FirstDayOfWeek.Monday)
            Loop
            ' Colouring reads the columns just written, so it has to follow the loop.
            DönemHaftaRenklendir()
            Dim b As Integer
            For b = 0 To GridHaftalar.ColumnCount - 1
                GridHaftalar.Columns(b).HeaderText = ""
            Next b
        End With
    End Sub
    ''' <summary>
    ''' First resets every GridHaftalarDönem row to unchecked and white. Then, for each filled
    ''' GridHaftalar column, it checks and paints gold the period rows whose start (column 2) equals
    ''' the week start. It checks the rows whose end (column 3) equals the week end and moves the
    ''' current cell there. Matching compares the text that HaftaYükle wrote with ToShortDateString,
    ''' so a partial first week whose start is not a period start is matched only by its end.
    ''' </summary>
    Sub DönemHaftaRenklendir()
        Dim xHaftaİlkTarih As String
        Dim xHaftaSonTarih As String
        Dim i, a As Integer
        With GridHaftalarDönem
            For i = 0 To .Rows.Count - 1
                GridHaftalarDönem.Rows(i).Cells(0).Value = False
                GridHaftalarDönem.Rows(i).DefaultCellStyle.BackColor = Color.White
            Next i
        End With
        xHaftaİlkTarih = GridHaftalar.Rows(0).Cells(0).Value.ToString
        xHaftaSonTarih = GridHaftalar.Rows(1).Cells(0).Value.ToString
        With GridHaftalar
            For a = 0 To .ColumnCount - 1
                ' Columns that RBTNenbFalse left empty are skipped.
                If .Rows(1).Cells(a).Value <> "" Then
                    xHaftaİlkTarih = .Rows(0).Cells(a).Value.ToString
                    xHaftaSonTarih = .Rows(1).Cells(a).Value.ToString
                    For i = 0 To GridHaftalarDönem.Rows.Count - 1
                        If GridHaftalarDönem.Rows(i).Cells(2).Value = xHaftaİlkTarih Then
                            GridHaftalarDönem.Rows(i).Cells(0).Value = True
                            GridHaftalarDönem.Rows(i).DefaultCellStyle.BackColor = Color.Gold
                        End If
                        If GridHaftalarDönem.Rows(i).Cells(3).Value = xHaftaSonTarih Then
                            GridHaftalarDönem.Rows(i).Cells(0).Value = True
                            GridHaftalarDönem.CurrentCell = GridHaftalarDönem.Rows(i).Cells(2)
                        End If
                    Next i
                End If
            Next a
        End With
    End Sub
    ''' <summary>
    ''' Clears week state before a reload: disables the six week buttons, rebuilds GridHaftalar as
    ''' exactly two rows of empty, non-sortable cells, and repaints the period grid white.
    ''' </summary>
    Sub RBTNenbFalse()
        RBTNhafta1.Enabled = False
        RBTNhafta2.Enabled = False
        RBTNhafta3.Enabled = False
        RBTNhafta4.Enabled = False
        RBTNhafta5.Enabled = False
        RBTNhafta6.Enabled = False
        With GridHaftalar
            .Rows.Clear()
            Dim C As Integer = 1
            Dim myArray(0) As String
            myArray(0) = C.ToString()
            ' Rows.Add with a one-item array fills column 0, so GridHaftalar needs at least one
            ' column; that value is blanked straight after.
            .Rows.Add(myArray)
            .Rows(C - 1).Cells(0).Value = ""
            .Rows.Add(myArray)
            .Rows(C - 1).Cells(0).Value = ""
            Dim a As Integer
            For a = 0 To .ColumnCount - 1
                .Rows(0).Cells(a).Value = ""
                .Rows(1).Cells(a).Value = ""
                .Columns(a).SortMode = DataGridViewColumnSortMode.NotSortable
            Next a
        End With
        With GridHaftalarDönem
            Dim i As Integer
            For i = 0 To .Rows.Count - 1
                .Rows(i).DefaultCellStyle.BackColor = Color.White
            Next i
        End With
    End Sub
    ''' <summary>
    ''' Blanks every assignment cell of GridNöbetYerleri and whitens it. Row 0 (dates) and columns
    ''' 0–2 are skipped, and cells holding x or X are kept as closed slots.
    ''' </summary>
    Sub TabloNöbetTemizle()
        With GridNöbetYerleri
            Dim x As Integer
            For x = 1 To .Rows.Count - 1
                Dim y As Integer
                For y = 3 To .ColumnCount - 1
                    If .Rows(x).Cells(y).Value = "x" Or .Rows(x).Cells(y).Value = "X" Then Continue For
                    .Rows(x).Cells(y).Value = ""
                    If x > 0 Then .Rows(x).Cells(y).Style.BackColor = Color.White
                Next y
            Next x
        End With
    End Sub
    ''' <summary>
    ''' Refills the cleared cells from the database: each cell takes its date from row 0 of its
    ''' column and its place code from column 1 of its row. A teacher marked SABİT in
    ''' GridÖgretmenler is shaded light coral; closed x/X cells are neither queried nor overwritten.
    ''' </summary>
    Sub TabloNöbetçiAl()
        Dim x As Integer
        Dim y As Integer
        Dim NbtTarihi As String

        TabloNöbetTemizle()

        With GridNöbetYerleri
            For x = 1 To .Rows.Count - 1
                For y = 3 To .ColumnCount - 1
                    If .Rows(x).Cells(y).Value = "x" Or .Rows(x).Cells(y).Value = "X" Then Continue For
                    NbtTarihi = .Rows(0).Cells(y).Value
                    .Rows(x).Cells(y).Value = NöbetciÖgretmen(NbtTarihi, .Rows(x).Cells(1).Value)
                    If SabitNöbetçiKontol(.Rows(x).Cells(y).Value) = True Then .Rows(x).Cells(y).Style.BackColor = Color.LightCoral
                Next y
            Next x
        End With
    End Sub
    ''' <summary>
    ''' Fills column 3 of each GridNöbetciMüdYrd row with the entry for that row's date (column 1)
    ''' under the fixed place code MY.
    ''' </summary>
    Sub TabloMüdYrdAl()
        Dim x As Integer
        With GridNöbetciMüdYrd
            For x = 0 To .Rows.Count - 1
                .Rows(x).Cells(3).Value = NöbetciÖgretmen(.Rows(x).Cells(1).Value, "MY")
            Next x
        End With
    End Sub
    ''' <summary>
    ''' Returns True when any GridÖgretmenler row with this name in column 2 has SABİT in column 5;
    ''' with no matching row it returns False.
    ''' </summary>
    Function SabitNöbetçiKontol(ByVal xÖgrtAdı As String) As Boolean
        SabitNöbetçiKontol = False
        Dim x As Integer
        With GridÖgretmenler
            For x = 0 To .Rows.Count - 1
                If .Rows(x).Cells(2).Value = xÖgrtAdı Then
                    If .Rows(x).Cells(5).Value = "SABİT" Then SabitNöbetçiKontol = True
                End If
            Next x
        End With
        Return SabitNöbetçiKontol
    End Function
    ''' <summary>
    ''' Looks up NöbetYeritarih rows for one date text and place code, doubling single quotes so the
    ''' values stay inside their SQL literals. When several rows match, the last one read wins. No
    ''' row gives an empty string, and appending an empty string also turns a null field into one.
    ''' It uses the shared rs1 and conn and closes rs1 before returning.
    ''' </summary>
    Function NöbetciÖgretmen(ByVal xNbtTarihi As String, ByVal xNbtKodu As String) As String
        NöbetciÖgretmen = ""
        Dim Sqlkomut As String
        Sqlkomut = "Select * from NöbetYeritarih where tarih='" & Replace(xNbtTarihi, "'", "''") & "' and yerkodu='" & Replace(xNbtKodu, "'", "''") & "'"
        rs1 = New ADODB.Recordset
        rs1.Open(Sqlkomut, conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If Not (rs1.EOF And rs1.EOF) Then
            rs1.MoveFirst()
            Do While Not rs1.EOF
                NöbetciÖgretmen = rs1.Fields("nöbetci").Value & ""
                rs1.MoveNext()
            Loop
        End If
        rs1.Close()
        rs1 = Nothing
    End Function
    ''' <summary>
    ''' Rebuilds GridNöbetciMüdYrd with one row per day, from the Monday on or before the start to
    ''' the Sunday on or after the end. Each row holds a running number, the date and the long day
    ''' name. Example: Wed 3rd to Sun 7th gives seven rows, Mon 1st to Sun 7th; an end of Tue 16th
    ''' would run on to Sun 21st.
    ''' </summary>
    Sub HaftaTarihAlMüdYrd(ByVal xilkTRH As String, ByVal xSonTRH As String)
        Dim xdate As Date
        Dim xColumnCount As Integer
        With GridNöbetciMüdYrd
            .Rows.Clear()
            ' Leaves the grid empty when it has no columns or there is no start date.
            If .ColumnCount <= 0 Then Exit Sub
            If xilkTRH = "" Then Exit Sub

            xdate = Convert.ToDateTime(xilkTRH)
            ' Steps back to the Monday of the start date's week.
            Do While Weekday(xdate, FirstDayOfWeek.Monday) > 1
                xdate = DateAdd("d", -1, xdate)
            Loop

            Do
                ' The new row's number is the current count plus one, and its index is one less.
                xColumnCount = .Rows.Count + 1
                Dim myArray(0) As String
                myArray(0) = xColumnCount.ToString()
                .Rows.Add(myArray)
                .Rows(xColumnCount - 1).Cells(1).Value = xdate.ToShortDateString
                .Rows(xColumnCount - 1).Cells(2).Value = GünAdıAlUzun(xdate)

                xdate = DateAdd("d", 1, xdate)

                ' Keeps adding days while inside the range, then until the next Monday is reached,
                ' so the last week is always completed through Sunday.
                If xdate <= CDate(xSonTRH) Then Continue Do
                If Weekday(xdate, FirstDayOfWeek.Monday) > 1 Then Continue Do
                Exit Do
            Loop
        End With
        ' Runs after the rows exist, since TabloMüdYrdAl reads each row's date.
        TabloMüdYrdAl()
    End Sub
    ''' <summary>
    ''' Writes consecutive dates, starting from the Monday of the start's week, into row 0 of
    ''' GridNöbetYerleri, one per column from column 3 on. It then reloads the assignments for those
    ''' dates.
    ''' </summary>
    Sub HaftaTarihAlÖgrt(ByVal ilkTRH As String)
        If ilkTRH = "" Then Exit Sub
        With GridNöbetYerleri
            ' A grid with no rows has no date row to fill.
            If .Rows.Count <= 0 Then Exit Sub
            Dim xdate As Date = Convert.ToDateTime(ilkTRH)
            Do While Weekday(xdate, FirstDayOfWeek.Monday) > 1
                xdate = DateAdd("d", -1, xdate)
            Loop
            Dim y As Integer
            For y = 3 To .ColumnCount - 1
                .Rows(0).Cells(y).Value = xdate.ToShortDateString
                xdate = DateAdd("d", 1, xdate)
            Next y
        End With
        TabloNöbetçiAl()
        ' The week on the screen is the one that deleting the other weeks keeps.
        For Each hafta As DataGridViewRow In GridHaftalarDönem.Rows
            ' HaftaAdi comes from column 1 of the period row whose start text equals ilkTRH
            ' exactly; with no match it keeps its previous value.
            If hafta.Cells(2).Value = ilkTRH Then HaftaAdi = hafta.Cells(1).Value
        Next
    End Sub

    ''' <summary>
    ''' Loads week 1 from column 0 of GridHaftalar: HaftaTarihAlÖgrt needs only the start,
    ''' HaftaTarihAlMüdYrd both start and end. The handler does not test Checked, so it also runs
    ''' when the button is cleared.
    ''' </summary>
    Private Sub RBTNhafta1_CheckedChanged(sender As Object, e As EventArgs) Handles RBTNhafta1.CheckedChanged
        With GridHaftalar
            If .Rows.Count <= 0 Then Exit Sub
            Call HaftaTarihAlÖgrt(.Rows(0).Cells(0).Value.ToString)
            Call HaftaTarihAlMüdYrd(.Rows(0).Cells(0).Value.ToString, .Rows(1).Cells(0).Value.ToString)
        End With
    End Sub
    ''' <summary>
    ''' This and the following handlers repeat the week 1 handler for weeks 2 to 6, each reading the
    ''' column one less than its week number.
    ''' </summary>
    Private Sub RBTNhafta2_CheckedChanged(sender As Object, e As EventArgs) Handles RBTNhafta2.CheckedChanged
        With GridHaftalar
            If .Rows.Count <= 0 Then Exit Sub
            Call HaftaTarihAlÖgrt(.Rows(0).Cells(1).Value.ToString)
            Call HaftaTarihAlMüdYrd(.Rows(0).Cells(1).Value.ToString, .Rows(1).Cells(1).Value.ToString)
        End With
    End Sub
    Private Sub RBTNhafta3_CheckedChanged(sender As Object, e As EventArgs) Handles RBTNhafta3.CheckedChanged
        With GridHaftalar
            If .Rows.Count <= 0 Then Exit Sub
            Call HaftaTarihAlÖgrt(.Rows(0).Cells(2).Value.ToString)
            Call HaftaTarihAlMüdYrd(.Rows(0).Cells(2).Value.ToString, .Rows(1).Cells(2).Value.ToString)
        End With
    End Sub
    Private Sub RBTNhafta4_CheckedChanged(sender As Object, e As EventArgs) Handles RBTNhafta4.CheckedChanged
        With GridHaftalar
            If .Rows.Count <= 0 Then Exit Sub
            Call HaftaTarihAlÖgrt(.Rows(0).Cells(3).Value.ToString)
            Call HaftaTarihAlMüdYrd(.Rows(0).Cells(3).Value.ToString, .Rows(1).Cells(3).Value.ToString)
        End With
    End Sub
    Private Sub RBTNhafta5_CheckedChanged(sender As Object, e As EventArgs) Handles RBTNhafta5.CheckedChanged
        With GridHaftalar
            If .Rows.Count <= 0 Then Exit Sub
            Call HaftaTarihAlÖgrt(.Rows(0).Cells(4).Value.ToString)
            Call HaftaTarihAlMüdYrd(.Rows(0).Cells(4).Value.ToString, .Rows(1).Cells(4).Value.ToString)
        End With
    End Sub
    Private Sub RBTNhafta6_CheckedChanged(sender As Object, e As EventArgs) Handles RBTNhafta6.CheckedChanged
        With GridHaftalar
            If .Rows.Count <= 0 Then Exit Sub
            Call HaftaTarihAlÖgrt(.Rows(0).Cells(5).Value.ToString)
            Call HaftaTarihAlMüdYrd(.Rows(0).Cells(5).Value.ToString, .Rows(1).Cells(5).Value.ToString)
        End With
    End Sub
    Private Sub GridÖgretmenler_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles GridÖgretmenler.CellContentClick

    End Sub
    ''' <summary>
    ''' Copies the clicked teacher's columns 2–6 (name, day, place, status, place code) into the
    ''' shared fields that double-click placement uses. It then moves GridNöbetYerleri's current
    ''' cell to that teacher's assignment.
    ''' </summary>
    Private Sub GridÖgretmenler_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridÖgretmenler.CellClick
        With GridÖgretmenler
            NbtÖgrt = .Rows(.CurrentCell.RowIndex).Cells(2).Value
            NbtGünü = .Rows(.CurrentCell.RowIndex).Cells(3).Value
            NbtYeri = .Rows(.CurrentCell.RowIndex).Cells(4).Value
            NbtDrum = .Rows(.CurrentCell.RowIndex).Cells(5).Value
            NbtYerKodu = .Rows(.CurrentCell.RowIndex).Cells(6).Value
            Call TabloÖgretmenSec(NbtÖgrt)
        End With
    End Sub
    ''' <summary>
    ''' The scan does not stop at a match, so when the name appears several times the last cell
    ''' scanned becomes current.
    ''' </summary>
    Sub TabloÖgretmenSec(ByVal ÖgrtAd As String)
        With GridNöbetYerleri
            Dim i, b As Integer
            For i = 1 To .Rows.Count - 1
                For b = 3 To .ColumnCount - 1
                    If .Rows(i).Cells(b).Value = ÖgrtAd Then
                        .CurrentCell = .Rows(i).Cells(b)
                    End If
                Next b
            Next i
        End With
    End Sub
    Private Sub GridNöbetYerleri_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles GridNöbetYerleri.CellContentClick

    End Sub
    ''' <summary>
    ''' Only a filled assignment cell selects a teacher; columns 0–2, an uppercase X and empty cells
    ''' are ignored.
    ''' </summary>
    Private Sub GridNöbetYerleri_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridNöbetYerleri.CellClick
        With GridNöbetYerleri
            If .CurrentCell.ColumnIndex <= 2 Then Exit Sub
            If .Rows(.CurrentCell.RowIndex).Cells(.CurrentCell.ColumnIndex).Value = "X" Then Exit Sub
            If .Rows(.CurrentCell.RowIndex).Cells(.CurrentCell.ColumnIndex).Value <> "" Then
                NbtÖgrt = .Rows(.CurrentCell.RowIndex).Cells(.CurrentCell.ColumnIndex).Value
                Call ÖgretmenSec(NbtÖgrt)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Selects the first GridÖgretmenler row with this name and loads its columns 2–6 into the
    ''' shared fields; with no match the fields stay as they were.
    ''' </summary>
    Sub ÖgretmenSec(ByVal ÖgrtAd As String)
        With GridÖgretmenler
            Dim i As Integer
            For i = 0 To .Rows.Count - 1
                If .Rows(i).Cells(2).Value = ÖgrtAd Then
                    .CurrentCell = .Rows(i).Cells(2)
                    NbtÖgrt = .Rows(.CurrentCell.RowIndex).Cells(2).Value
                    NbtGünü = .Rows(.CurrentCell.RowIndex).Cells(3).Value
                    NbtYeri = .Rows(.CurrentCell.RowIndex).Cells(4).Value
                    NbtDrum = .Rows(.CurrentCell.RowIndex).Cells(5).Value
                    NbtYerKodu = .Rows(.CurrentCell.RowIndex).Cells(6).Value
                    Exit For
                End If
            Next i
        End With
    End Sub
    ''' <summary>
    ''' Toggles an assignment, ignoring columns 0–2 and date row 0. An empty cell receives the last
    ''' selected teacher (NbtÖgrt), whose GridÖgretmenler row is rewritten with this column's header
    ''' as the day, the place code and name, and status DÖNERLİ. A filled cell is cleared and its
    ''' teacher's row emptied; closed x/X cells only show a warning.
    ''' </summary>
    Private Sub GridNöbetYerleri_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles GridNöbetYerleri.CellDoubleClick
        With GridNöbetYerleri
            If .CurrentCell.ColumnIndex <= 2 Then Exit Sub
            If .CurrentCell.RowIndex <= 0 Then Exit Sub

            If .Rows(.CurrentCell.RowIndex).Cells(.CurrentCell.ColumnIndex).Value = "" Then
                ' Clears the teacher's earlier cell first, so placing them moves them rather than
                ' adding a second cell.
                Call TabloÖgrtSil(NbtÖgrt)
                .Rows(.CurrentCell.RowIndex).Cells(.CurrentCell.ColumnIndex).Value = NbtÖgrt
                NbtÖgrt = .Rows(.CurrentCell.RowIndex).Cells(.CurrentCell.ColumnIndex).Value
                NbtGünü = .Columns(.CurrentCell.ColumnIndex).HeaderText
                NbtYerKodu = .Rows(.CurrentCell.RowIndex).Cells(1).Value
                NbtDrum = "DÖNERLİ"
                NbtYeri = .Rows(.CurrentCell.RowIndex).Cells(2).Value
                Call ÖgretmenNöbetDegistir(NbtÖgrt, NbtGünü, NbtYeri, NbtDrum, NbtYerKodu)
            Else
                If .Rows(.CurrentCell.RowIndex).Cells(.CurrentCell.ColumnIndex).Value = "X" Or .Rows(.CurrentCell.RowIndex).Cells(.CurrentCell.ColumnIndex).Value = "x" Then
                    MsgBox("Kapalı bölge. Nöbet yerleri bölümünden nöbet yerinin nöbetçi sayısını arttırın.", MsgBoxStyle.Critical, "UYARI")
                    Exit Sub
                End If
                NbtÖgrt = .Rows(.CurrentCell.RowIndex).Cells(.CurrentCell.ColumnIndex).Value
                NbtGünü = .Columns(.CurrentCell.ColumnIndex).HeaderText
                NbtYerKodu = .Rows(.CurrentCell.RowIndex).Cells(1).Value
                NbtDrum = "DÖNERLİ"
                NbtYeri = .Rows(.CurrentCell.RowIndex).Cells(2).Value
                ' Empty values mark the teacher as having no duty, which ÖgretmenNöbetDegistir
                ' paints yellow.
                Call ÖgretmenNöbetDegistir(NbtÖgrt, "", "", "", "")
                .Rows(.CurrentCell.RowIndex).Cells(.CurrentCell.ColumnIndex).Value = ""
                .Rows(.CurrentCell.RowIndex).Cells(.CurrentCell.ColumnIndex).Style.BackColor = Color.White
            End If
        End With
    End Sub
    ''' <summary>
    ''' Clears only the first cell holding this name, scanning column by column from column 3 and
    ''' row 1, and leaves its colour unchanged.
    ''' </summary>
    Sub TabloÖgrtSil(ByVal ÖgrtAd As String)
        With GridNöbetYerleri
            Dim x, y As Integer
            For y = 3 To .ColumnCount - 1
                For x = 1 To .Rows.Count - 1
                    If .Rows(x).Cells(y).Value = ÖgrtAd Then
                        .Rows(x).Cells(y).Value = ""
                        Exit Sub
                    End If
                Next x
            Next y
        End With
    End Sub
    ''' <summary>
    ''' Writes day, place, status and place code into every GridÖgretmenler row with this name and
    ''' recolours the row. It turns yellow when the day is empty or "Nöbet tutmuyor", otherwise
    ''' white. A SABİT status makes it light coral; that check comes last, so it wins over the other
    ''' two.
    ''' </summary>
    Sub ÖgretmenNöbetDegistir(ByVal ÖgrtAd As String, ByVal Gün As String, ByVal Yer As String, ByVal Durum As String, ByVal YerKodu As String)
        With GridÖgretmenler
            Dim i As Integer
            For i = 0 To .Rows.Count - 1
                If .Rows(i).Cells(2).Value = ÖgrtAd Then
                    .Rows(i).Cells(3).Value = Gün
                    .Rows(i).Cells(4).Value = Yer
                    .Rows(i).Cells(5).Value = Durum
                    .Rows(i).Cells(6).Value = YerKodu
                    .CurrentCell = .Rows(i).Cells(2)
                    If .Rows(.CurrentCell.RowIndex).Cells(3).Value = "" Or .Rows(.CurrentCell.RowIndex).Cells(3).Value = "Nöbet tutmuyor" Then
                        .Rows(.CurrentCell.RowIndex).DefaultCellStyle.BackColor = Color.Yellow
                    Else
                        .Rows(.CurrentCell.RowIndex).DefaultCellStyle.BackColor = Color.White
                    End If
                    If .Rows(.CurrentCell.RowIndex).Cells(5).Value = "SABİT" Then .Rows(.CurrentCell.RowIndex).DefaultCellStyle.BackColor = Color.LightCoral
                End If
            Next i
        End With
    End Sub

    ''' <summary>
    ''' Saves duty rows first, then teacher rows through KaydetÖgrt, and reports success after both
    ''' have run.
    ''' </summary>
    Private Sub BtnKaydet_Click(sender As Object, e As EventArgs) Handles BtnKaydet.Click
        Call KaydetNöbetler()
        Call KaydetÖgrt()
        MsgBox("Kayıt tamamlandı. ", MsgBoxStyle.Information, "BİLGİ")
    End Sub
    ''' <summary>
    ''' Upserts each GridÖgretmenler row into nöbetler, keyed by kod (column 1) and adsoyad (column
    ''' 2). With no matching record it adds a new one; otherwise it overwrites the first match with
    ''' columns 3–6. Quotes are doubled as in NöbetciÖgretmen, and rs1 is closed after every row.
    ''' </summary>
    Sub KaydetNöbetler()
        With GridÖgretmenler
            Dim i As Integer
            For i = 0 To .Rows.Count - 1
                Dim xKod, xAdSoyad As String
                xKod = .Rows(i).Cells(1).Value.ToString
                xAdSoyad = .Rows(i).Cells(2).Value.ToString
                Dim Sqlkomut As String
                Sqlkomut = "Select * from nöbetler where kod='" & Replace(xKod, "'", "''") & "' and adsoyad='" & Replace(xAdSoyad, "'", "''") & "'"
                rs1 = New ADODB.Recordset
                rs1.Open(Sqlkomut, conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                If rs1.EOF And rs1.EOF Then
                    rs1.AddNew()
                    rs1.Fields("kod").Value = xKod
                    rs1.Fields("adsoyad").Value = xAdSoyad
                    rs1.Fields("nöbetgünü").Value = .Rows(i).Cells(3).Value.ToString
                    rs1.Fields("nyeri").Value = .Rows(i).Cells(4).Value.ToString
                    rs1.Fields("ndurum").Value = .Rows(i).Cells(5).Value.ToString
                    rs1.Fields("nkodu").Value = .Rows(i).Cells(6).Value.ToString
                    rs1.Update()
                Else
                    rs1.Fields("kod").Value = xKod
                    rs1.Fields("adsoyad").Value = xAdSoyad
                    rs1.Fields("nöbetgünü").Value = .Rows(i).Cells(3).Value.ToString
                    rs1.Fields("nyeri").Value = .Rows(i).Cells(4).Value.ToString
                    rs1.Fields("ndurum").Value = .Rows(i).Cells(5).Value.ToString
                    rs1.Fields("nkodu").Value = .Rows(i).Cells(6).Value.ToString
                    rs1.Update()
                End If
                rs1.Close()
                rs1 = Nothing
            Next i
        End With
    End Sub
End Class
