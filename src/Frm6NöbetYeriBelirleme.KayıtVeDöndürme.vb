' Saves, copies, rotates and prints the assignments shown in the place grids of this form.
' GridNöbetYerleri keeps a date for each day column in row 0, a place code in column 1, a place
' name in column 2 and assigned names from column 3 on. Saving deletes the NöbetYeritarih records
' for each date and place, then inserts the cell's name. GridNöbetciMüdYrd is saved the same way
' under the fixed code MY. Copying to later weeks goes through the shared NBTçiler array, rotation
' moves names within day columns, and printing fills GridNöbetTablosu from the grid and from MY
' records read back through the shared rs1 and conn.
Partial Public Class Frm6NöbetYeriBelirleme
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every day cell of every place row maps to one database slot, found from its column's date in
    ''' row 0 and its row's code in column 1. A cell holding a name under a column dated for some
    ''' day inserts one record: that date, the column header as the day, and the row's code and
    ''' name.
    ''' </summary>
    Public Sub KaydetÖgrt()

        With GridNöbetYerleri 'Nöbetçileri Öğretmen bazında Kaydetme

            ' Row 0 is skipped because it holds the dates, and columns 0 to 2 are skipped because
            ' they hold the row's own data.
            For bntyeri As Integer = 1 To .Rows.Count - 1

                For nbtgünu As Integer = 3 To .ColumnCount - 1

                    ' The delete runs before the blank and x checks, so clearing a cell or marking
                    ' it x also removes whatever was stored for that date and place.
                    NöbetYeriTarihSil(.Rows(0).Cells(nbtgünu).Value, .Rows(bntyeri).Cells(1).Value)

                    If Not .Rows(bntyeri).Cells(nbtgünu).Value = "" Then
                        ' An x or X marks a cell that takes no assignment, so it is kept out of
                        ' the database, just as the rotation routines keep such cells in place.
                        If .Rows(bntyeri).Cells(nbtgünu).Value = "x" Or .Rows(bntyeri).Cells(nbtgünu).Value = "X" Then
                        Else
                            NöbetYeriTarihKaydet(.Rows(bntyeri).Cells(nbtgünu).Value, .Rows(0).Cells(nbtgünu).Value, .Columns(nbtgünu).HeaderText, .Rows(bntyeri).Cells(1).Value, .Rows(bntyeri).Cells(2).Value)
                        End If
                    End If

                Next
            Next

        End With

    End Sub
    ''' <summary>
    ''' Each row carries a date in column 1, a day in column 2 and a name in column 3. Unlike the
    ''' place grid this one has no date row, so the loop starts at row 0. Deleting by date and code
    ''' MY first keeps one record per date from this save, and an empty name cell leaves that date
    ''' with none.
    ''' </summary>
    Public Sub KaydetMüdYrd()

        With GridNöbetciMüdYrd  'Nöbetçi Müdür Yardımcılarını Kaydetme

            For k As Integer = 0 To .Rows.Count - 1

                NöbetYeriTarihSilMY(.Rows(k).Cells(1).Value, "MY")

                If Not .Rows(k).Cells(3).Value = "" Then NöbetYeriTarihKaydet(.Rows(k).Cells(3).Value, .Rows(k).Cells(1).Value, .Rows(k).Cells(2).Value, "MY", "NÖBETÇİ MÜDÜR YARDIMCISI")
            Next
        End With
    End Sub
    ''' <summary>
    ''' Doubling single quotes keeps a quote inside the date or code from ending the SQL literal.
    ''' The match is on date and place code only, so every name stored for that slot is cleared.
    ''' </summary>
    Sub NöbetYeriTarihSilMY(ByVal xNbtTarih As String, ByVal xYerKodu As String)

        Dim sql1 As String
        rs1 = New ADODB.Recordset
        sql1 = "delete from NöbetYeritarih where tarih='" & Replace(xNbtTarih, "'", "''") & "'" & " and yerkodu='" & Replace(xYerKodu, "'", "''") & "'"
        ' Opening the recordset runs the delete; no rows come back, so it is released without
        ' being read.
        rs1.Open(sql1, conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        rs1 = Nothing

    End Sub
    ''' <summary>
    ''' Builds the same delete as NöbetYeriTarihSilMY. KaydetÖgrt uses this one for place rows and
    ''' KaydetMüdYrd uses the MY variant.
    ''' </summary>
    Sub NöbetYeriTarihSil(ByVal xNbtTarih As String, ByVal xYerKodu As String)

        Dim sql1 As String
        rs1 = New ADODB.Recordset
        sql1 = "delete from NöbetYeritarih where tarih='" & Replace(xNbtTarih, "'", "''") & "'" & " and yerkodu='" & Replace(xYerKodu, "'", "''") & "'"
        rs1.Open(sql1, conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        rs1 = Nothing

    End Sub
    ''' <summary>
    ''' Looks for a record with the same date, place code and name. When none exists it adds one;
    ''' otherwise it overwrites the first match. Saving the same cell twice therefore leaves a
    ''' single record.
    ''' </summary>
    Sub NöbetYeriTarihKaydet(ByVal xNöbetci As String, ByVal xNbtTarih As String, ByVal xNbtGünü As String, ByVal xYerKodu As String, ByVal xYerAdı As String)

        Dim sql1 As String

        sql1 = "Select * from NöbetYeritarih where tarih='" & Replace(xNbtTarih, "'", "''") & "' and yerkodu='" & Replace(xYerKodu, "'", "''") & "' and nöbetci='" & Replace(xNöbetci, "'", "''") & "'"
        rs1 = New ADODB.Recordset
        rs1.Open(sql1, conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        ' EOF straight after opening means the query matched nothing.
        If rs1.EOF And rs1.EOF Then
            rs1.AddNew()
            rs1.Fields("tarih").Value = xNbtTarih
            rs1.Fields("gün").Value = xNbtGünü
            rs1.Fields("yeradı").Value = xYerAdı
            rs1.Fields("yerkodu").Value = xYerKodu
            rs1.Fields("nöbetci").Value = xNöbetci
            rs1.Update()
        Else
            ' Only the day and place name can change here, since date, code and name were the
            ' search keys.
            rs1.Fields("tarih").Value = xNbtTarih
            rs1.Fields("gün").Value = xNbtGünü
            rs1.Fields("yeradı").Value = xYerAdı
            rs1.Fields("yerkodu").Value = xYerKodu
            rs1.Fields("nöbetci").Value = xNöbetci
            rs1.Update()
        End If
        rs1.Close()
        rs1 = Nothing

    End Sub

    Private Sub BtnKapat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnKapat.Click
        Me.Close()
    End Sub

    Private Sub BtnSilÖgrt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSilÖgrt.Click
    End Sub

    Private Sub BtnTemizle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTemizle.Click

        TabloNöbetTemizle()

    End Sub

    ''' <summary>
    ''' Copies the current week's day cells into NBTçiler, then saves them into each later enabled
    ''' week in turn, showing a wait cursor meanwhile.
    ''' </summary>
    Private Sub BtnDigerHaftaAktar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDigerHaftaAktar.Click

        Me.Cursor = Cursors.WaitCursor

        With GridNöbetYerleri
            ' Cells are parked at NBTçiler(row, column minus 3), so day columns 3 to 9 land in
            ' slots 0 to 6. Row 0, the date row, is not copied, and array row 0 stays unused.
            ReDim NBTçiler(.Rows.Count - 1, 6)

            For nbtYer As Integer = 1 To .Rows.Count - 1

                For Nbtgün As Integer = 3 To .ColumnCount - 1

                    ' Appending an empty string turns an empty cell's Nothing into "", so the
                    ' array holds only strings.
                    NBTçiler(nbtYer, Nbtgün - 3) = .Rows(nbtYer).Cells(Nbtgün).Value & ""

                Next
            Next
        End With

        ' These are separate Ifs and Kaydet2 checks the button it receives, so each saved week
        ' makes the next line true as well. Starting from week 1 with all weeks enabled, the copy
        ' is saved into weeks 2 through 6. A disabled week is not checked, which stops the chain
        ' there.
        If RBTNhafta1.Checked Then Kaydet2(RBTNhafta2)
        If RBTNhafta2.Checked Then Kaydet2(RBTNhafta3)
        If RBTNhafta3.Checked Then Kaydet2(RBTNhafta4)
        If RBTNhafta4.Checked Then Kaydet2(RBTNhafta5)
        If RBTNhafta5.Checked Then Kaydet2(RBTNhafta6)

        Me.Cursor = Cursors.Default
        MsgBox("Kayıt işlemi tamamlandı.", vbInformation, "BİLGİ")

    End Sub
    ''' <summary>
    ''' Does nothing for a disabled week. Otherwise it selects the week, writes NBTçiler back over
    ''' the grid's day cells, then saves through KaydetNöbetler and KaydetÖgrt in that order.
    ''' </summary>
    Public Sub Kaydet2(ByVal RBTN As RadioButton)

        If RBTN.Enabled = True Then

            ' Selecting the week comes before DizidenNöbetçiAl, so whatever the selection change
            ' does to the grid happens before the parked values are written over it.
            RBTN.Checked = True

            DizidenNöbetçiAl()
            KaydetNöbetler()
            KaydetÖgrt()

        End If

    End Sub

    ''' <summary>
    ''' Reverses the copy in BtnDigerHaftaAktar_Click by writing NBTçiler(row, column minus 3) into
    ''' rows from 1 and columns from 3. Row 0 and columns 0 to 2 are left as they are, so KaydetÖgrt
    ''' later reads this week's dates with the copied names.
    ''' </summary>
    Public Sub DizidenNöbetçiAl()

        With GridNöbetYerleri
            For bntyeri As Integer = 1 To .Rows.Count - 1

                For nbtgünu As Integer = 3 To .ColumnCount - 1
                    .Rows(bntyeri).Cells(nbtgünu).Value = NBTçiler(bntyeri, nbtgünu - 3)
                Next

            Next
        End With


    End Sub
    Private Sub BtnAsagi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAsagi.Click

        With GridNöbetYerleri

            Dim xyerno As Integer = 1
            Dim xAralık As Integer = 1
            Dim xilkyer As String = ""

            ' Each day column is rotated down one place among usable cells. LightCoral cells are
            ' skipped as both source and target, "x" cells keep their place, and the last usable
            ' row's value wraps to the top usable row. Example: rows 1 to 4 holding A, B, x, D become
            ' D, A, x, B.
            For xSütun As Integer = 3 To .ColumnCount - 1

                ' NbtGünü is a shared field and is left holding the header of the last column
                ' rotated.
                NbtGünü = .Columns(xSütun).HeaderText

                xyerno = .Rows.Count - 1
                xAralık = 1
                ' Moves past trailing LightCoral and "x" rows, which keep their place. The value of the
                ' last other row is the one that wraps to the top.
                Do
                    xilkyer = .Rows(xyerno).Cells(xSütun).Value
                    If xyerno > 1 AndAlso (.Rows(xyerno).Cells(xSütun).Style.BackColor = Color.LightCoral Or .Rows(xyerno).Cells(xSütun).Value = "x" Or .Rows(xyerno).Cells(xSütun).Value = "X") Then xyerno += -1 Else Exit Do
                Loop

                ' xAralık is the distance from the target row xyerno up to the next source row. It
                ' grows past skipped cells and resets to 1 after each move. Row 0 holds dates and
                ' is never a source.
                Do While xyerno - xAralık > 0
                    If Not xyerno > 0 Then Exit Do
                    If .Rows(xyerno).Cells(xSütun).Style.BackColor = Color.LightCoral Then
                        xyerno += -1
                    ElseIf .Rows(xyerno - xAralık).Cells(xSütun).Style.BackColor = Color.LightCoral Then
                        xAralık += 1
                    ElseIf .Rows(xyerno - xAralık).Cells(xSütun).Value = "x" Or .Rows(xyerno - xAralık).Cells(xSütun).Value = "X" Then
                        xAralık += 1
                    ElseIf .Rows(xyerno).Cells(xSütun).Value = "x" Or .Rows(xyerno).Cells(xSütun).Value = "X" Then
                        xyerno += -1
                    Else
                        .Rows(xyerno).Cells(xSütun).Value = .Rows(xyerno - xAralık).Cells(xSütun).Value
                        .Rows(xyerno - xAralık).Cells(xSütun).Value = ""
                        xAralık = 1
                        xyerno += -1
                        ' DoEvents lets the form handle pending messages, repaints included,
                        ' between moves.
                        Application.DoEvents()
                    End If
                Loop

                ' The loop ends on the topmost usable row, which receives the value saved from the
                ' bottom before any move. In the example above it ends on row 1, which takes D.
                .Rows(xyerno).Cells(xSütun).Value = xilkyer

                Application.DoEvents()
            Next
        End With

    End Sub

    ''' <summary>
    ''' Mirrors BtnAsagi_Click upward, skipping LightCoral cells and leaving x cells fixed. The
    ''' first usable row's value wraps to the bottom usable row. Example: rows 1 to 4 holding A, B,
    ''' x, D become B, D, x, A.
    ''' </summary>
    Private Sub BtnYukari_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnYukari.Click

        With GridNöbetYerleri

            Dim xyerno As Integer = 1
            Dim xAralık As Integer = 1
            Dim xilkyer As String = ""

            For xSütun As Integer = 3 To .ColumnCount - 1

                NbtGünü = .Columns(xSütun).HeaderText

                xyerno = 1
                xAralık = 1
                ' Moves past leading LightCoral and "x" rows, which keep their place. The value of
                ' the first other row is the one that wraps to the bottom.
                Do
                    xilkyer = .Rows(xyerno).Cells(xSütun).Value
                    If xyerno < .Rows.Count - 1 AndAlso (.Rows(xyerno).Cells(xSütun).Style.BackColor = Color.LightCoral Or .Rows(xyerno).Cells(xSütun).Value = "x" Or .Rows(xyerno).Cells(xSütun).Value = "X") Then xyerno += 1 Else Exit Do
                Loop

                ' xAralık is the distance down from the target row xyerno to the next source row.
                ' It grows past x and LightCoral cells and resets to 1 after each move.
                Do While Not (xyerno + xAralık > .Rows.Count - 1)

                    ' Reaching the last row means nothing is left below to pull up.
                    If xyerno = .Rows.Count - 1 Then Exit Do

                    If .Rows(xyerno).Cells(xSütun).Style.BackColor = Color.LightCoral Then
                        xyerno += 1
                    ElseIf .Rows(xyerno + xAralık).Cells(xSütun).Value = "x" Or .Rows(xyerno + xAralık).Cells(xSütun).Value = "X" Then
                        xAralık += 1
                    ElseIf .Rows(xyerno + xAralık).Cells(xSütun).Style.BackColor = Color.LightCoral Then
                        xAralık += 1
                    ElseIf .Rows(xyerno).Cells(xSütun).Value = "x" Or .Rows(xyerno).Cells(xSütun).Value = "X" Then
                        xyerno += 1
                    Else
                        .Rows(xyerno).Cells(xSütun).Value = .Rows(xyerno + xAralık).Cells(xSütun).Value
                        .Rows(xyerno + xAralık).Cells(xSütun).Value = ""
                        xAralık = 1
                        xyerno += 1
                        Application.DoEvents()
                    End If
                Loop

                ' The loop ends on the bottommost usable row, which takes the value saved from the
                ' top. In the example above xyerno ends on row 4, which receives A.
                .Rows(xyerno).Cells(xSütun).Value = xilkyer
                Application.DoEvents()
            Next
        End With

    End Sub
    ''' <summary>
    ''' Runs the same downward rotation as one pass of BtnAsagi_Click, for the single column index
    ''' passed in.
    ''' </summary>
    Public Sub AşagiDöndür(ByVal xSütunNo As Integer)

        With GridNöbetYerleri

            Dim xyerno As Integer = 1
            Dim xAralık As Integer = 1
            Dim xilkyer As String = ""

            Dim xSütun As Integer = xSütunNo

            NbtGünü = .Columns(xSütun).HeaderText

            xyerno = .Rows.Count - 1
            xAralık = 1
            ' Moves past trailing LightCoral and "x" rows, which keep their place. The value of the
            ' last other row is the one that wraps to the top.
            Do
                xilkyer = .Rows(xyerno).Cells(xSütun).Value
                If xyerno > 1 AndAlso (.Rows(xyerno).Cells(xSütun).Style.BackColor = Color.LightCoral Or .Rows(xyerno).Cells(xSütun).Value = "x" Or .Rows(xyerno).Cells(xSütun).Value = "X") Then xyerno += -1 Else Exit Do
            Loop

            Do While xyerno - xAralık > 0
                If Not xyerno > 0 Then Exit Do
                If .Rows(xyerno).Cells(xSütun).Style.BackColor = Color.LightCoral Then
                    xyerno += -1
                ElseIf .Rows(xyerno - xAralık).Cells(xSütun).Style.BackColor = Color.LightCoral Then
                    xAralık += 1
                ElseIf .Rows(xyerno - xAralık).Cells(xSütun).Value = "x" Or .Rows(xyerno - xAralık).Cells(xSütun).Value = "X" Then
                    xAralık += 1
                ElseIf .Rows(xyerno).Cells(xSütun).Value = "x" Or .Rows(xyerno).Cells(xSütun).Value = "X" Then
                    xyerno += -1
                Else
                    .Rows(xyerno).Cells(xSütun).Value = .Rows(xyerno - xAralık).Cells(xSütun).Value
                    .Rows(xyerno - xAralık).Cells(xSütun).Value = ""
                    xAralık = 1
                    xyerno += -1
                    Application.DoEvents()
                End If
            Loop

            .Rows(xyerno).Cells(xSütun).Value = xilkyer

            Application.DoEvents()
        End With

    End Sub
    ''' <summary>
    ''' Runs the same upward rotation as one pass of BtnYukari_Click, for the single column index
    ''' passed in.
    ''' </summary>
    Public Sub YukariDöndür(ByVal xSütunNo As Integer)

        With GridNöbetYerleri

            Dim xyerno As Integer = 1
            Dim xAralık As Integer = 1
            Dim xilkyer As String = ""

            Dim xSütun As Integer = xSütunNo

            NbtGünü = .Columns(xSütun).HeaderText

            xyerno = 1
            xAralık = 1
            Do
                xilkyer = .Rows(xyerno).Cells(xSütun).Value
                If xyerno < .Rows.Count - 1 AndAlso (.Rows(xyerno).Cells(xSütun).Style.BackColor = Color.LightCoral Or .Rows(xyerno).Cells(xSütun).Value = "x" Or .Rows(xyerno).Cells(xSütun).Value = "X") Then xyerno += 1 Else Exit Do
            Loop

            Do While Not (xyerno + xAralık > .Rows.Count - 1)

                If xyerno = .Rows.Count - 1 Then Exit Do


                If .Rows(xyerno).Cells(xSütun).Style.BackColor = Color.LightCoral Then
                    xyerno += 1
                ElseIf .Rows(xyerno + xAralık).Cells(xSütun).Value = "x" Or .Rows(xyerno + xAralık).Cells(xSütun).Value = "X" Then
                    xAralık += 1
                ElseIf .Rows(xyerno + xAralık).Cells(xSütun).Style.BackColor = Color.LightCoral Then
                    xAralık += 1
                ElseIf .Rows(xyerno).Cells(xSütun).Value = "x" Or .Rows(xyerno).Cells(xSütun).Value = "X" Then
                    xyerno += 1
                Else
                    .Rows(xyerno).Cells(xSütun).Value = .Rows(xyerno + xAralık).Cells(xSütun).Value
                    .Rows(xyerno + xAralık).Cells(xSütun).Value = ""
                    xAralık = 1
                    xyerno += 1
                    Application.DoEvents()
                End If
            Loop

            .Rows(xyerno).Cells(xSütun).Value = xilkyer
            Application.DoEvents()
        End With

    End Sub

    ''' <summary>
    ''' Columns 3 to 9 are the seven day columns, matching the seven slots per row in NBTçiler, and
    ''' each of these buttons rotates one of them.
    ''' </summary>
    Private Sub BtnAsagiPZT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAsagiPZT.Click

        AşagiDöndür(3)

    End Sub

    Private Sub BtnAsagiSAL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAsagiSAL.Click

        AşagiDöndür(4)

    End Sub

    Private Sub BtnAsagiCAR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAsagiCAR.Click

        AşagiDöndür(5)
    End Sub

    Private Sub BtnAsagiPER_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAsagiPER.Click

        AşagiDöndür(6)

    End Sub

    Private Sub BtnAsagiCUM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAsagiCUM.Click

        AşagiDöndür(7)

    End Sub

    Private Sub BtnAsagiCMT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAsagiCMT.Click

        AşagiDöndür(8)

    End Sub

    Private Sub BtnAsagiPAZ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAsagiPAZ.Click

        AşagiDöndür(9)

    End Sub

    Private Sub BtnYukariPZT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnYukariPZT.Click

        YukariDöndür(3)

    End Sub

    Private Sub BtnYukariSAL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnYukariSAL.Click

        YukariDöndür(4)

    End Sub

    Private Sub BtnYukariCAR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnYukariCAR.Click

        YukariDöndür(5)

    End Sub

    Private Sub BtnYukariPER_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnYukariPER.Click

        YukariDöndür(6)

    End Sub

    Private Sub BtnYukariCUM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnYukariCUM.Click

        YukariDöndür(7)

    End Sub

    Private Sub BtnYukariCMT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnYukariCMT.Click

        YukariDöndür(8)

    End Sub

    Private Sub BtnYukariPAZ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnYukariPAZ.Click

        YukariDöndür(9)

    End Sub

    Private Sub Frm6NöbetYeriBelirleme_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Dim ysk As Integer = Me.Height
        ' The group box takes 4/11.4 of the form width and the full form height, so a
        ' 1140-pixel-wide form gives a 400-pixel-wide box. The Double result is converted to
        ' Integer when passed to Size.
        GBoxÖgrt.Size = New Size(Me.Width * 4 / 11.4, ysk)
    End Sub

    Private Sub BtnYazdirTekTablo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnYazdirTekTablo.Click

        ' The settings form is shown modally, the table is filled and printed only on OK, and the
        ' form is disposed on either result.
        Dim FrmTekÖgretmen As New Frm6YazdırTekTablo

        Dim sonuc As DialogResult = FrmTekÖgretmen.ShowDialog()
        If sonuc = DialogResult.OK Then
            ' Teacher rows must come first, because that pass writes every row including the last,
            ' which TekNöbetTablosuMüdYrdAl then overwrites with MY entries.
            TekNöbetTablosuÖgretmenAl()
            TekNöbetTablosuMüdYrdAl()
            YazdirTekTablo(FrmTekÖgretmen.SatırYüksekligi, FrmTekÖgretmen.FontSize, FrmTekÖgretmen.HaftaSonuGöster)
        End If
        FrmTekÖgretmen.Dispose()

    End Sub

    ''' <summary>
    ''' Each cell from column 2 on is filled by looking up its column header as a day header in
    ''' GridNöbetYerleri and its column 1 as a place name there.
    ''' </summary>
    Public Sub TekNöbetTablosuÖgretmenAl()

        With GridNöbetTablosu

            For GünNo As Integer = 2 To .ColumnCount - 1    ' NÖBET TABLOSU SÜTUNLARINI DOLDURMAK İÇİN
                Dim XNbtGünü As String = .Columns(GünNo).HeaderText 'GÜN NUMARASI
                For YerNo As Integer = 0 To .Rows.Count - 1
                    Dim XNbtYeri As String = .Rows(YerNo).Cells(1).Value 'NÖBET YERİ(BAKIM, PAZAR, Y.KAPI GİBİ)
                    .Rows(YerNo).Cells(GünNo).Value = TekTabloyaNöbetciAl(XNbtYeri, XNbtGünü) 'TARİHE GÖRE NÖBETÇİLERİ YAZMAK İÇİN
                Next
            Next

        End With
    End Sub

    ''' <summary>
    ''' Joins with CR LF the cells found under every GridNöbetYerleri column whose header equals the
    ''' day, in every row whose column 2 equals the place name. Example: two rows for the place
    ''' holding A and B give A, CR LF, B, and no match gives "". An empty first match leaves no
    ''' leading break, but an empty later match adds a blank line.
    ''' </summary>
    Function TekTabloyaNöbetciAl(ByVal xNbtYeri As String, ByVal xNbtGünü As String)

        TekTabloyaNöbetciAl = ""

        With GridNöbetYerleri

            For ShSütNo As Integer = 3 To .ColumnCount - 1   'SÜTUNLARI TARAMAK İÇİN

                If .Columns(ShSütNo).HeaderText = xNbtGünü Then   'İSTENİLEN TARİHİ BULMAK İÇİN

                    For ShSatırNo As Integer = 1 To .Rows.Count - 1 'İSTENİLEN TARİHTEKİ ÖĞRETMENLERİ EKLEMEK İÇİN

                        If .Rows(ShSatırNo).Cells(2).Value = xNbtYeri Then  'SADECE İSTENİLEN NÖBET YERİNDEKİ ÖĞRETMENLERİ EKLEMEK İÇİN

                            If TekTabloyaNöbetciAl = "" Then 'BİR DAHA EKLENECEĞİ ZAMAN ALT SATIRA GEÇMESİNİ SAĞLAMAK İÇİN KULLANILACAK
                                TekTabloyaNöbetciAl = .Rows(ShSatırNo).Cells(ShSütNo).Value
                            Else
                                TekTabloyaNöbetciAl = TekTabloyaNöbetciAl & Chr(13) & Chr(10) & .Rows(ShSatırNo).Cells(ShSütNo).Value
                            End If
                        End If
                    Next
                End If
            Next
        End With

        Return TekTabloyaNöbetciAl
    End Function

    ''' <summary>
    ''' The range runs from GridHaftalar row 0, column 0 to row 1 of the last column whose header is
    ''' not blank, since each such column overwrites xSontarih. Only the last row of
    ''' GridNöbetTablosu is written, one cell per day column from 2.
    ''' </summary>
    Public Sub TekNöbetTablosuMüdYrdAl()

        Dim xilkTarih As String = 0
        Dim xSontarih As String = 0

        With GridHaftalar
            xilkTarih = .Rows(0).Cells(0).Value.ToString
            For SütNo As Integer = 0 To .ColumnCount - 1
                If .Columns(SütNo).HeaderText <> "" Then

                    xSontarih = .Rows(1).Cells(SütNo).Value.ToString

                End If
            Next
        End With


        With GridNöbetTablosu   'NÖBET TABLOSU SÜTUNLARINI DOLDURMAK İÇİN

            For GünNo As Integer = 2 To .ColumnCount - 1

                Dim xNbtGünü As String = .Columns(GünNo).HeaderText 'GÜN NUMARASI
                .Rows(.Rows.Count - 1).Cells(GünNo).Value = TekTabloyaMüdYrdAl2(xNbtGünü, xilkTarih, xSontarih) 'GÜN İSMİNE GÖRE GÜNCÜLERİ ALMAK İÇİN

            Next

        End With


    End Sub
    ''' <summary>
    ''' Queries each date in the range for MY records whose day equals the header. Matches go into
    ''' two seven-slot arrays at a running index i that is not reset between dates. If every filled
    ''' name equals the first, that name alone is returned; otherwise each filled slot becomes a
    ''' line holding the name with its date in brackets.
    ''' </summary>
    Function TekTabloyaMüdYrdAl2(ByVal xNbtGünü As String, ByVal xilkTarih As String, ByVal xSontarih As String)
        Dim sql1 As String
        Dim xNöbetci(6) As String
        Dim xNbtTarihi(6) As String

        TekTabloyaMüdYrdAl2 = ""
        Dim i As Integer = 0
        Dim xTarih As Date = System.Convert.ToDateTime(xilkTarih)

        ' Tarih aralığındaki tüm NöbetYeritarih kayıtlarını oku
        Do
            ' İstenilen TARİH gün olan ve sadece müdür Yardımcısı nöbetçi
            sql1 = "Select * from NöbetYeritarih where gün='" & Replace(xNbtGünü, "'", "''") & "' and yerkodu='MY' and tarih='" & xTarih & "'"
            ' The Date in the query is turned into text by implicit conversion, so a record
            ' matches only when its stored tarih has that same text form.
            rs1 = New ADODB.Recordset
            rs1.Open(sql1, conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If rs1.EOF And rs1.EOF Then

            Else
                rs1.MoveFirst()
                Do While Not rs1.EOF
                    xNbtTarihi(i) = rs1.Fields("tarih").Value & ""
                    xNöbetci(i) = rs1.Fields("nöbetci").Value & ""
                    i += 1
                    rs1.MoveNext()
                Loop
            End If
            rs1.Close()
            rs1 = Nothing
            xTarih = DateAdd("d", 1, xTarih)

            ' The check follows the increment, so the first date is always queried and the last is
            ' included. A range from one day to six days later runs seven queries.
            If Date.Compare(xTarih, System.Convert.ToDateTime(xSontarih)) > 0 Then Exit Do
        Loop

        ' Tüm Öğretmenler aynı ise zamancıya gerek yok
        Dim hepsiAyni As Boolean = True

        ' An empty first slot means no record was found at all, which sends control to the listing
        ' branch. That branch then adds nothing and returns "".
        If String.IsNullOrEmpty(xNöbetci(0)) Then
            hepsiAyni = False
        Else
            For j As Integer = 1 To xNöbetci.Length - 1
                ' Comparing with Nothing treats it as "", so unfilled slots do not break the
                ' match. Example: A, A and five empty slots give just A.
                If xNöbetci(j) <> Nothing AndAlso xNöbetci(j) <> xNöbetci(0) Then
                    hepsiAyni = False
                    Exit For
                End If
            Next
        End If

        If hepsiAyni Then
            TekTabloyaMüdYrdAl2 = xNöbetci(0)
        Else
            ' Aynı satırdaki Tarih ve Öğretmen ismini alt alta birleştir
            Dim len1 As Integer = System.Math.Min(xNöbetci.Length, xNbtTarihi.Length)
            For j As Integer = 0 To len1 - 1
                Dim ogr As String = If(xNöbetci(j) Is Nothing, "", xNöbetci(j))
                Dim tar As String = If(xNbtTarihi(j) Is Nothing, "", xNbtTarihi(j))

                ' Aynı satırda her ikisi de boşsa (nadiren) atla
                If ogr = "" AndAlso tar = "" Then Continue For

                ' Example: A on one date and B on another give A with its date in brackets, CR LF,
                ' then B with its date, the dates as the tarih field's text.
                If TekTabloyaMüdYrdAl2 = "" Then
                    TekTabloyaMüdYrdAl2 = ogr + " (" + tar + ")"
                Else
                    TekTabloyaMüdYrdAl2 = TekTabloyaMüdYrdAl2 & vbCrLf & ogr & " (" & tar & ")"
                End If
            Next
        End If

        Return TekTabloyaMüdYrdAl2

    End Function

End Class
