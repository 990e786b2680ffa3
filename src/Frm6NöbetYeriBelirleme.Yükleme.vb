' Builds the duty-assignment form's grids when it loads and fills them from the term dates and the
' database. The Load handler runs the setup steps in a fixed order. It sizes the teacher group
' box, loads institution data, turns the term start and end dates into week rows, and loads duty
' places, teachers and the deputy-principal grids. After that it builds the duty-deputy grid,
' lines up six radio buttons over the week grid's headers and, if any week row exists, ticks and
' selects the first one. The shared fields KurumBasTarih, KurumBitTarih, GünNo, rs and conn carry
' the state between these steps.
Partial Public Class Frm6NöbetYeriBelirleme
    Inherits System.Windows.Forms.Form

    Private Sub Frm6NöbetYeriBelirleme_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''' 
        ' FORM BOYLARI VE DATAGRIDVIEW AYARLARI YAPILIYOR
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''' 

        Me.Icon = AnaFrm2.Icon
        ' The group box takes the form's full height and 4/11.4 of its width, so a 1140-pixel-wide
        ' form gives a 400-pixel-wide box. The Double quotient is converted to Integer for Size.
        Dim h0 As Integer = Me.Height

        GBoxÖgrt.Size = New Size(Me.Width * 4 / 11.4, h0)

        KurumBilgileriYükleme()
        ' DönemHaftalarıDüzenle reads KurumBasTarih and KurumBitTarih, so these must be set by
        ' this point. With an empty start or end date it shows a message and adds no weeks.
        DönemHaftalarıDüzenle()
        NöbetYerleriEkle()

        ÖgretmenYükle()

        ' MüdYrdYükle clears and rebuilds GridMüdYrd and MenuMüdYrdYerlestir from the database,
        ' and it runs before MenüMüdYrdAl.
        MüdYrdYükle()
        MenüMüdYrdAl()

        With GridNöbetciMüdYrd
            ' Clearing the columns as well as the rows means a repeated load rebuilds exactly
            ' these four columns instead of appending more.
            .Rows.Clear()
            .Columns.Clear()
            Dim dgvTyearColumn As New DataGridViewTextBoxColumn()
            dgvTyearColumn.HeaderText = "SR"
            ' FillWeight only matters when the grid uses Fill column sizing. The four columns then
            ' split the width 15:30:30:90, so the deputy-name column gets about 55 percent.
            dgvTyearColumn.FillWeight = 15
            dgvTyearColumn.ReadOnly = True
            dgvTyearColumn.DefaultCellStyle.BackColor = Color.LightBlue
            .Columns.Add(dgvTyearColumn)

            dgvTyearColumn = New DataGridViewTextBoxColumn()
            dgvTyearColumn.HeaderText = "TARİH"
            dgvTyearColumn.FillWeight = 30
            dgvTyearColumn.ReadOnly = True
            dgvTyearColumn.DefaultCellStyle.BackColor = Color.LightBlue
            .Columns.Add(dgvTyearColumn)

            dgvTyearColumn = New DataGridViewTextBoxColumn()
            dgvTyearColumn.HeaderText = "GÜN"
            dgvTyearColumn.FillWeight = 30
            dgvTyearColumn.ReadOnly = True
            dgvTyearColumn.DefaultCellStyle.BackColor = Color.LightBlue
            .Columns.Add(dgvTyearColumn)

            dgvTyearColumn = New DataGridViewTextBoxColumn()
            dgvTyearColumn.HeaderText = "NÖBETÇİ MÜDÜR YARDIMCISI"
            dgvTyearColumn.FillWeight = 90
            dgvTyearColumn.ReadOnly = True
            .Columns.Add(dgvTyearColumn)

            Dim i As Integer
            ' Sorting is turned off on every column, so rows stay in the order they were added.
            For i = 0 To .ColumnCount - 1
                .Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            Next i
        End With

        ' The radio buttons are placed from GridHaftalar's current column layout, so that grid
        ' must already have at least six columns.
        RBtnHaftaGöster()
        BtnGöster()

        With GridHaftalarDönem
            ' With empty term dates DönemHaftalarıDüzenle adds no rows, so nothing is ticked and
            ' DönemHaftaSec is not called.
            If .Rows.Count > 0 Then
                .CurrentCell = .Rows(0).Cells(0)
                .Rows(0).Cells(0).Value = True
                DönemHaftaSec()
            End If
        End With

    End Sub

    ''' <summary>
    ''' Walks the term one day at a time from the start date to the end date and adds a row for each
    ''' span that closes on a Sunday or on the end date. A new span opens on each Monday, and the
    ''' first span opens on the start date itself. For a term starting on a Wednesday and ending on
    ''' a Tuesday, the first row runs Wednesday to Sunday, the middle rows run Monday to Sunday, and
    ''' the last runs Monday to Tuesday. Existing rows are kept, and numbering continues from
    ''' Rows.Count.
    ''' </summary>
    Public Sub DönemHaftalarıDüzenle()
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        'DÖNEM BAŞLANGIÇ VE BİTİŞ TARİHLERİ KULLANILARAK TARİHLER TÜRETİLİP HAFTALAR OLUŞTURULUYOR. 
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        With GridHaftalarDönem
            '                '%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%
            If KurumBasTarih = "" Or KurumBitTarih = "" Then
                MessageBox.Show("Kurum bilgi girişi bölümünden okulun açıldığı günü ve kapandığı günü belirleyiniz.")
                Exit Sub
            End If

            '               '%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%

            Dim bittarih As Date = Convert.ToDateTime(KurumBitTarih)
            Dim istarih As Date
            Dim pztsibaşi As Date


            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            ' AÇILIŞ GÜNÜNDE İŞE BAŞLAMA GÜNÜ (PAZARTESİ) YOKSA
            ' BİR ÖNCEKİ PAZARTESİ GÜNÜ HESAPLANIYOR VE BU TARİHTEN İTİBAREN DEVAM EDİLİYOR
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

            istarih = Convert.ToDateTime(KurumBasTarih)
            ' The date goes through a dd.MM.yyyy string and back to Date, so any time-of-day part
            ' is dropped before it is compared with the end date.
            istarih = Format(istarih, "dd.MM.yyyy")

            ' With Monday as the first day, GünNo runs from 1 for Monday to 7 for Sunday.
            GünNo = Weekday(istarih, FirstDayOfWeek.Monday)

            pztsibaşi = istarih
            While True

                If GünNo = 1 Then
                    pztsibaşi = istarih
                End If
                ' A row is closed either at the end of a calendar week or at the term's last day,
                ' so a last partial week ends on the end date.
                If GünNo = 7 Or istarih = Convert.ToDateTime(KurumBitTarih) Then

                    If GünNo = 1 Then
                        pztsibaşi = istarih
                    End If

                    bittarih = istarih
                    '                    '%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%
                    Dim i As Integer = .Rows.Count + 1

                    ' The row is added with only its number in the first cell, and all four cells
                    ' are then overwritten by index: unticked, "n.HAFTA", span start and span end.
                    Dim çektarihler As String() = New String(0) {}
                    çektarihler(0) = i.ToString
                    .Rows.Add(çektarihler)

                    .Rows(i - 1).Cells(0).Value = False
                    .Rows(i - 1).Cells(1).Value = i & ".HAFTA"
                    .Rows(i - 1).Cells(2).Value = pztsibaşi.ToShortDateString
                    .Rows(i - 1).Cells(3).Value = bittarih.ToShortDateString

                End If

                ' This exit is taken after the end date's row has been written, so the final
                ' partial week is never lost.
                If istarih = Convert.ToDateTime(KurumBitTarih) Then
                    Exit While
                End If

                istarih = DateAdd("d", 1, istarih)

                ' This second exit stops the loop when the start date is already later than the
                ' end date, since the equality test above can then never match.
                If istarih > Convert.ToDateTime(KurumBitTarih) Then
                    Exit While
                End If

                istarih = Format(istarih, "dd.MM.yyyy")

                GünNo = Weekday(istarih, FirstDayOfWeek.Monday)

            End While
            '               '''%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%

        End With

    End Sub

    ''' <summary>
    ''' Puts six radio buttons over the header cells of GridHaftalar's first six columns. Each
    ''' position is the column's display rectangle plus the grid's own location, so the buttons must
    ''' share the grid's parent. Each button is 2 pixels below the header top, as wide as the header
    ''' is high and 4 pixels shorter. With a 24-pixel header it measures 24 by 20.
    ''' </summary>
    Public Sub RBtnHaftaGöster()

        Dim konum As New Point()
        Dim boyut As New Size()
        Dim index As Integer = 0


        With GridHaftalar
            '1. Radio button
            index = 0

            ' Passing False asks for the column's full rectangle, even if part of it is scrolled
            ' out of view.
            konum = .GetColumnDisplayRectangle(index, False).Location
            konum.X += .Location.X
            konum.Y += .Location.Y + 2

            boyut.Height = .Columns(index).HeaderCell.Size.Height - 4
            boyut.Width = .Columns(index).HeaderCell.Size.Height

            RBTNhafta1.Location = konum
            RBTNhafta1.Size = boyut

            '2. Radio button
            index = 1

            konum = .GetColumnDisplayRectangle(index, False).Location
            konum.X += .Location.X
            konum.Y += .Location.Y + 2

            boyut.Height = .Columns(index).HeaderCell.Size.Height - 4
            boyut.Width = .Columns(index).HeaderCell.Size.Height

            RBTNhafta2.Location = konum
            RBTNhafta2.Size = boyut

            '3. Radio button
            index = 2

            konum = .GetColumnDisplayRectangle(index, False).Location
            konum.X += .Location.X
            konum.Y += .Location.Y + 2

            boyut.Height = .Columns(index).HeaderCell.Size.Height - 4
            boyut.Width = .Columns(index).HeaderCell.Size.Height

            RBTNhafta3.Location = konum
            RBTNhafta3.Size = boyut

            '4. Radio button
            index = 3

            konum = .GetColumnDisplayRectangle(index, False).Location
            konum.X += .Location.X
            konum.Y += .Location.Y + 2

            boyut.Height = .Columns(index).HeaderCell.Size.Height - 4
            boyut.Width = .Columns(index).HeaderCell.Size.Height

            RBTNhafta4.Location = konum
            RBTNhafta4.Size = boyut

            '5. Radio button
            index = 4

            konum = .GetColumnDisplayRectangle(index, False).Location
            konum.X += .Location.X
            konum.Y += .Location.Y + 2

            boyut.Height = .Columns(index).HeaderCell.Size.Height - 4
            boyut.Width = .Columns(index).HeaderCell.Size.Height

            RBTNhafta5.Location = konum
            RBTNhafta5.Size = boyut


            '6. Radio button
            index = 5

            konum = .GetColumnDisplayRectangle(index, False).Location
            konum.X += .Location.X
            konum.Y += .Location.Y + 2

            boyut.Height = .Columns(index).HeaderCell.Size.Height - 4
            boyut.Width = .Columns(index).HeaderCell.Size.Height

            RBTNhafta6.Location = konum
            RBTNhafta6.Size = boyut


        End With

    End Sub


    ''' <summary>
    ''' Builds GridMüdYrd as seven weekday rows with one extra column per record of
    ''' NöbetYerleriMüdYrd. Each record also gets a matching item in MenuMüdYrdYerlestir wired to
    ''' mnuItemYRL_Clicked.
    ''' </summary>
    Public Sub MüdYrdYükle()
        With GridMüdYrd
            '§§§§§§§§§§§§§§§§§§§§§§§§§§§§§§§§§§§§§§§§§§
            .Rows.Clear()
            .Columns.Clear()
            Dim dgvTyearColumn As New DataGridViewTextBoxColumn()
            dgvTyearColumn.HeaderText = "SR"
            dgvTyearColumn.FillWeight = 15
            dgvTyearColumn.ReadOnly = True
            dgvTyearColumn.DefaultCellStyle.BackColor = Color.LightBlue
            .Columns.Add(dgvTyearColumn)

            dgvTyearColumn = New DataGridViewTextBoxColumn()
            dgvTyearColumn.HeaderText = "GÜN"
            dgvTyearColumn.FillWeight = 30
            dgvTyearColumn.ReadOnly = True
            dgvTyearColumn.DefaultCellStyle.BackColor = Color.LightBlue
            .Columns.Add(dgvTyearColumn)

            Dim Sorgu As String
            Dim i As Integer
            ' Row i-1 is named for weekday i, from Monday to Sunday. The "SR" placeholder is
            ' always replaced, because every i from 1 to 7 has its own branch.
            For i = 1 To 7
                Dim çektarihler As String() = New String(0) {}
                çektarihler(0) = i.ToString

                .Rows.Add(çektarihler)

                .Rows(i - 1).Cells(1).Value = "SR"
                If i = 1 Then
                    .Rows(i - 1).Cells(1).Value = "PAZARTESİ"
                End If
                If i = 2 Then
                    .Rows(i - 1).Cells(1).Value = "SALI"
                End If
                If i = 3 Then
                    .Rows(i - 1).Cells(1).Value = "ÇARŞAMBA"
                End If
                If i = 4 Then
                    .Rows(i - 1).Cells(1).Value = "PERŞEMBE"
                End If
                If i = 5 Then
                    .Rows(i - 1).Cells(1).Value = "CUMA"
                End If
                If i = 6 Then
                    .Rows(i - 1).Cells(1).Value = "CUMARTESİ"
                End If
                If i = 7 Then
                    .Rows(i - 1).Cells(1).Value = "PAZAR"
                End If
            Next



            '-------------------------------------------------------------
            'm üdür yardımcısı menu doldurma
            MenuMüdYrdYerlestir.Items.Clear()

            ' rs and conn are fields shared with the rest of the class, and rs is set to Nothing
            ' again after the read.
            rs = New ADODB.Recordset

            Sorgu = "Select * from NöbetYerleriMüdYrd"
            rs.Open(Sorgu, conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            ' An empty table adds no columns or menu items, which leaves the grid with only its
            ' two fixed columns.
            If Not (rs.EOF And rs.EOF) Then
                rs.MoveFirst()

                Do While rs.EOF = False
                    ' The column number is taken before the new column is added. With the two
                    ' fixed columns, the first record becomes MY1 with menu item mnu1, the second
                    ' MY2, and so on.
                    Dim sütunNo As Integer = GridMüdYrd.ColumnCount - 1

                    Dim dgvTyearColumn1 As New DataGridViewTextBoxColumn()
                    dgvTyearColumn1.HeaderText = "MY" & sütunNo
                    dgvTyearColumn1.FillWeight = 60
                    dgvTyearColumn1.ReadOnly = True
                    .Columns.Add(dgvTyearColumn1)

                    Dim mnuItem As ToolStripMenuItem
                    Dim mnuİsim As String = "mnu" & sütunNo
                    mnuItem = New ToolStripMenuItem With {.Text = "MY" & sütunNo, .Name = mnuİsim}
                    MenuMüdYrdYerlestir.Items.Add(mnuItem)
                    AddHandler mnuItem.Click, AddressOf mnuItemYRL_Clicked

                    For t As Integer = 0 To .Rows.Count - 1
                        ' The inner loop covers only the last column, the one just added for the
                        ' current record.
                        For s As Integer = .ColumnCount - 1 To .ColumnCount - 1
                            If .Rows(t).Cells(s).Value & "" = "" Then
                                ' Each weekday name in column 1 is used as a field name of
                                ' NöbetYerleriMüdYrd, so the seven names must match that table's
                                ' column names exactly. Only the record's new column is written;
                                ' a cell left empty by an earlier record's Null or empty value
                                ' stays empty.
                                .Rows(t).Cells(s).Value = rs.Fields(.Rows(t).Cells(1).Value).Value
                            End If
                        Next
                    Next
                    rs.MoveNext()
                Loop
            End If
            rs.Close()
            rs = Nothing
            'm üdür yardımcısı menu doldurma son
            '-------------------------------------------------------------

            If .Rows.Count > 0 Then
                ' The first cell is selected only when rows exist. Here there are always seven.
                .CurrentCell = .Rows(0).Cells(0)
            End If
        End With
    End Sub


End Class
