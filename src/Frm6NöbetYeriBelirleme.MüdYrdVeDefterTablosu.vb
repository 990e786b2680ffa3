' Fills assistant-principal duty slots and prints the duty book for this form, reading data
' through ADODB recordsets on the shared connection conn. A right-click menu lists every teacher
' whose görev starts with "Müdür Y". Picking a name writes it into the current cell of
' GridNöbetciMüdYrd, and the delete actions clear a cell or remove saved rows through
' NöbetYeriTarihSil and then reload with TabloMüdYrdAl. Before printing, GridTarihAyarı must run
' before GridTarihVeriAl: the first builds the place columns and one row per day, and the second
' fills each cell from NöbetYeritarih.
Imports ADODB

Partial Public Class Frm6NöbetYeriBelirleme
    Inherits System.Windows.Forms.Form

    'Nöbetçü müdür yardımcıları manuel atama------------------------------------------------------------------------------------
    Public Sub MenüMüdYrdAl()
        With MenuMüdYrd      'Right ClickMenü segmentlere göre oluşturuluyor. Yaratılan menü cutMenu içine ekleniyor.
            rs = New Recordset
            rs.Open("Select * from Ögretmenler", conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            ' On an empty table no menu items are added and the recordset is just closed.
            If rs.EOF And rs.EOF Then
            Else
                ' gncnt counts only matching teachers, so if the 3rd and 5th rows match they are
                ' named mnu1 and mnu2.
                rs.MoveFirst() : Dim gncnt As Integer = 1
                Do Until rs.EOF
                    ' & "" turns a Null field into an empty string before Mid takes its first
                    ' seven characters.
                    If Mid(rs.Fields("görev").Value & "", 1, 7) = "Müdür Y" Then
                        Dim txt1 As String = rs.Fields("adsoyad").Value & ""
                        Dim nam As String = "mnu" & gncnt
                        Dim mnuItem As New ToolStripMenuItem With {.Text = txt1, .Name = nam}
                        ' Items go only under the entry named MenuDegistir, and the click handler
                        ' is attached only there, so without that entry no item is wired.
                        For Each tool As ToolStripMenuItem In MenuMüdYrd.Items
                            If tool.Name = "MenuDegistir" Then
                                tool.DropDownItems.Add(mnuItem)
                                AddHandler mnuItem.Click, AddressOf mnuItem_Clicked
                            End If
                        Next
                        gncnt += 1
                    End If
                    rs.MoveNext()
                Loop
            End If
            rs.Close() : rs = Nothing
        End With
    End Sub
    Private Sub mnuItem_Clicked(sender As Object, e As EventArgs)    'sağa tıklamada menüden seçilen elemanı satıra işle ve tabloya yaz.
        ' Writes into the grid's CurrentCell, so the grid must have a current cell when a name is
        ' picked.
        MenuMüdYrd.Hide()
        Dim itm As ToolStripMenuItem = TryCast(sender, ToolStripMenuItem)
        If itm IsNot Nothing Then
            With GridNöbetciMüdYrd
                .Rows(.CurrentCell.RowIndex).Cells(.CurrentCell.ColumnIndex).Value = itm.Text
            End With
        End If
    End Sub
    Private Sub MenuSil_Click(sender As Object, e As EventArgs) Handles MenuSil.Click    'manuel atanan müdür yardımcısını sil
        With GridNöbetciMüdYrd
            ' Only the grid cell is cleared; nothing is deleted from the database here.
            .Rows(.CurrentCell.RowIndex).Cells(.CurrentCell.ColumnIndex).Value = ""
        End With
    End Sub
    Private Sub BtnMüdYrdYerleştir_Click(sender As Object, e As EventArgs) Handles BtnMüdYrdYerleştir.Click

    End Sub
    Private Sub BtnSilMüdYrd_Click(sender As Object, e As EventArgs) Handles BtnSilMüdYrd.Click    'Tüm otomatik müdür yardımcılarını sil
        Dim xplanla As String
        Dim siltarihi As String
        Dim dr1 As MsgBoxResult
        ' Any answer but Yes leaves both grid and database unchanged.
        dr1 = MsgBox("Tablodaki KAYITLI nöbetler silinecek. Emin misiniz?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "SİLME ONAYI")
        If dr1 = MsgBoxResult.Yes Then
            With GridNöbetciMüdYrd
                For i As Integer = 0 To .Rows.Count - 1
                    ' A row counts as saved when its fourth cell is not empty; its date (second
                    ' cell) and the code "MY" go to NöbetYeriTarihSil.
                    If .Rows(i).Cells(3).Value <> "" Then
                        siltarihi = .Rows(i).Cells(1).Value
                        xplanla = "MY"
                        NöbetYeriTarihSil(siltarihi, xplanla)
                    End If
                Next
            End With
            ' Reloads the grid so it shows what remains after the deletions.
            TabloMüdYrdAl()
        End If
    End Sub
    Private Sub BtnYazdirNöbetDefteri_Click(sender As Object, e As EventArgs) Handles BtnYazdirNöbetDefteri.Click
        Dim frm6Yazdir = New Frm6YazdirNöbetDefteri
        Dim dr As DialogResult = DialogResult.Cancel
        ' The print options are read from the dialog before it is disposed, and it is disposed
        ' whether or not OK was chosen.
        dr = frm6Yazdir.ShowDialog()
        If dr = DialogResult.OK Then
            GridTarihAyarı()
            GridTarihVeriAl()
            YazdırNöbetDefteri(frm6Yazdir.SayfaNo, frm6Yazdir.HSgöster, frm6Yazdir.NBTGöster)
        End If
        frm6Yazdir.Dispose()
    End Sub

    Public Sub GridTarihVeriAl()
        With GridTarihler
            For r As Integer = 0 To .Rows.Count - 1
                ' The date text is in column 1, and each column from 3 on uses its header as the
                ' place name for the query, including the last column.
                Dim tar As String = .Rows(r).Cells(1).Value
                For m As Integer = 3 To .ColumnCount - 1
                    Dim Yerİsmi As String = .Columns(m).HeaderText
                    .Rows(r).Cells(m).Value = NöbetciÖgretmenDefter(tar, Yerİsmi)
                Next
            Next
        End With
    End Sub
    Public Function NöbetciÖgretmenDefter(xNbtTarihi As String, xNbtYeri As String) As String

        Dim newAlan As String = ""
        ' The ? placeholders are positional, so the parameters must be appended in the same order:
        ' date, then place.
        Dim sql As String = "Select * from NöbetYeritarih where tarih=? and yeradı=?"
        Dim cmd As New Command
        cmd.ActiveConnection = conn
        cmd.CommandText = sql
        ' Size is at least 1 so an empty date still gives a valid parameter length.
        cmd.Parameters.Append(cmd.CreateParameter("tarih", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, Math.Max(1, Len(xNbtTarihi)), xNbtTarihi & ""))
        cmd.Parameters.Append(cmd.CreateParameter("yeradı", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, Math.Max(1, Len(xNbtYeri)), xNbtYeri & ""))
        rs1 = New Recordset
        rs1.Open(cmd, , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If rs1.EOF And rs1.EOF Then
        Else
            rs1.MoveFirst()
            Do Until rs1.EOF
                ' Several duty teachers are joined with a blank line between them, so "A" and "B"
                ' give "A", CRLF CRLF, "B". With no rows the result is "".
                If newAlan = "" Then newAlan = rs1.Fields("nöbetci").Value & "" Else newAlan += ("" & vbCrLf & vbCrLf) & rs1.Fields("nöbetci").Value & ""
                rs1.MoveNext()
            Loop
        End If
        ' rs1 is shared form state, so it is closed and cleared before returning.
        rs1.Close() : rs1 = Nothing
        Return newAlan
    End Function

    Public Sub GridTarihAyarı()
        Dim gtext As New DataGridViewTextBoxColumn
        With GridTarihler
            ' Columns are rebuilt from scratch on each call, so repeated printing starts from a
            ' fresh layout.
            .Columns.Clear() : gtext = New DataGridViewTextBoxColumn
            With gtext : .HeaderText = "SR" : .FillWeight = 20 : .ReadOnly = True : .DefaultCellStyle.Font = New Font("Arial", 7) : End With : .Columns.Add(gtext)
            gtext = New DataGridViewTextBoxColumn
            With gtext : .HeaderText = "TARİH" : .FillWeight = 33 : .ReadOnly = True : .DefaultCellStyle.Font = New Font("Arial", 7) : End With : .Columns.Add(gtext)
            gtext = New DataGridViewTextBoxColumn
            With gtext : .HeaderText = "GÜN" : .FillWeight = 33 : .ReadOnly = True : .DefaultCellStyle.Font = New Font("Arial", 7) : End With : .Columns.Add(gtext)
            With GridNöbetYerleri
                ' Starts at row 1, skipping row 0. The place name is in cell 2, and the inner loop
                ' jumps to devam when a column with that header already exists, so two rows naming
                ' the same place give one column.
                For satır As Integer = 1 To .Rows.Count - 1
                    For k As Integer = 3 To GridTarihler.ColumnCount - 1
                        If GridTarihler.Columns(k).HeaderText = .Rows(satır).Cells(2).Value Then GoTo devam
                    Next
                    gtext = New DataGridViewTextBoxColumn
                    With gtext : .HeaderText = GridNöbetYerleri.Rows(satır).Cells(2).Value : .FillWeight = 45 : .ReadOnly = True : .DefaultCellStyle.Font = New Font("Arial", 7) : End With : GridTarihler.Columns.Add(gtext)
devam:
                Next
                gtext = New DataGridViewTextBoxColumn
                With gtext : .HeaderText = "NÖBETÇİ MÜDÜR YARDIMCISI" : .FillWeight = 75 : .ReadOnly = True : .DefaultCellStyle.Font = New Font("Arial", 7) : End With : GridTarihler.Columns.Add(gtext)

            End With
            Dim haftabaş As String = ""
            Dim haftabit As String = ""
            With GridHaftalar
                'haftabaşlangıç tarihini GridHaftalar'dan al:
                haftabaş = .Rows(0).Cells(0).Value.ToString
                For w As Integer = 0 To .ColumnCount - 1
                    If .Columns(w).HeaderText = "" Then Continue For
                    haftabit = .Rows(1).Cells(w).Value.ToString
                Next
            End With
            Dim başTarih As Date = Convert.ToDateTime(haftabaş)
            ' Adds one row per day from start to end inclusive: start on the 1st and end on the
            ' 3rd gives three rows. The first row is added before the end check.
            Do
                Dim satırışik As Integer = GridTarihler.Rows.Count + 1
                Dim SatırSayısı As String() = New String() {satırışik.ToString()}
                GridTarihler.Rows.Add(SatırSayısı)
                GridTarihler.Rows(satırışik - 1).Cells(1).Value = başTarih.ToShortDateString
                ' Column 0 gets the running row number, and the GÜN column gets GünAdıAlUzun's
                ' result for the date string.
                GridTarihler.Rows(satırışik - 1).Cells(2).Value = GünAdıAlUzun(başTarih.ToShortDateString)
                başTarih = DateAdd("d", 1, başTarih)
                If başTarih > Convert.ToDateTime(haftabit) Then Exit Do
            Loop
        End With
    End Sub
End Class
