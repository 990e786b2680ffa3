' Lets the user tick at most six term weeks in GridHaftalarDönem and fills GridNöbetciMüdYrd duty
' slots from names in GridMüdYrd. Each click on the tick column toggles the box and checks it
' against the six-week limit. DönemHaftaSec then rebuilds the GridHaftalar columns, the week radio
' buttons and the enabled state of the group boxes, and passes the last shown week's two date
' cells on. mnuItemYRL_Clicked copies one GridMüdYrd column, chosen by the clicked item's text,
' while MüdürYrdYerlestir1 rotates through all columns.
Partial Public Class Frm6NöbetYeriBelirleme
    Inherits System.Windows.Forms.Form

    Private Sub GridHaftalarDönem_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles GridHaftalarDönem.CellClick
        ' Only the tick column of a data row reacts, and header clicks give RowIndex -1.
        If e.ColumnIndex = 0 AndAlso e.RowIndex >= 0 Then
            Me.GridHaftalarDönem.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Not CBool(Me.GridHaftalarDönem.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
            ' The limit is checked only when the click ticked a box, so unticking always goes
            ' through. SecilenHaftaSay already includes the new tick, so a count of 7 reverts it
            ' and skips the refresh.
            If CBool(Me.GridHaftalarDönem.Rows(e.RowIndex).Cells(e.ColumnIndex).EditedFormattedValue) Then
                If SecilenHaftaSay() > 6 Then
                    Me.GridHaftalarDönem.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = False
                    MessageBox.Show("En fazla 6 hafta seçilebilir.")
                    Exit Sub
                End If
            End If
            DönemHaftaSec()
        End If
    End Sub

    ''' <summary>
    ''' Counts rows whose column 0 value compares equal to True, and returns 0 for an empty grid.
    ''' </summary>
    Public Function SecilenHaftaSay() As Integer
        SecilenHaftaSay = 0
        With Me.GridHaftalarDönem
            For SayN = 0 To .Rows.Count - 1
                If .Rows(SayN).Cells(0).Value = True Then
                    SecilenHaftaSay = SecilenHaftaSay + 1
                End If
            Next

        End With
    End Function

    Public Sub DönemHaftaSec()
        TabloNöbetTemizle()
        Me.GBoxButonlar.Enabled = False
        Me.GBoxNöbetYerleriÖgrt.Enabled = False
        Me.GBoxNöbetYerleriMY.Enabled = False
        Me.GBoxMüdYrd.Enabled = False
        With Me.GridHaftalarDönem
            ' With no weeks listed the method returns here, leaving all four group boxes disabled
            ' and GridHaftalar untouched.
            If .Rows.Count <= 0 Then Exit Sub
            Dim TrhBsl As String = ""
            Dim TrhSon As String = ""
            RBTNenbFalse()
            'Tabloların temizlenmesi : 
            For ColN = 0 To Me.GridHaftalar.ColumnCount - 1
                ' Every column is blanked first so weeks dropped from the selection leave no old
                ' header or values; GridHaftalar needs at least rows 0 and 1.
                Me.GridHaftalar.Columns(ColN).HeaderText = ""      'Haftaların HeaderText Bilgisi
                Me.GridHaftalar.Rows(0).Cells(ColN).Value = ""     'Haftaların Nöbet Ay Bilgisi
                Me.GridHaftalar.Rows(1).Cells(ColN).Value = ""     'Haftaların Nöbet Yılı Bilgisi
            Next
            Dim Hfta As Integer = 0
            For SayN = 0 To .Rows.Count - 1
                If .Rows(SayN).Cells(0).Value = True Then
                    ' Only the first six ticked weeks fill columns 0 to 5 and radio buttons 1 to
                    ' 6. Later ticks are not shown.
                    If Hfta <= 5 Then
                        TrhBsl = .Rows(SayN).Cells(2).Value.ToString
                        TrhSon = .Rows(SayN).Cells(3).Value.ToString
                        .Rows(SayN).DefaultCellStyle.BackColor = Color.Gold
                        Me.GridHaftalar.Columns(Hfta).HeaderText = .Rows(SayN).Cells(1).Value.ToString              'Haftaların Sıra Bilgisi
                        ' Row 0 takes cell 2 and row 1 takes cell 3, the same values kept in
                        ' TrhBsl and TrhSon.
                        Me.GridHaftalar.Rows(0).Cells(Hfta).Value = .Rows(SayN).Cells(2).Value.ToString             'Haftaların Nöbet Ay Bilgisi
                        Me.GridHaftalar.Rows(1).Cells(Hfta).Value = .Rows(SayN).Cells(3).Value.ToString             'Haftaların Nöbet Yılı Bilgisi
                        ' Each shown week enables and checks its button in turn, so three ticks
                        ' enable RBTNhafta1 to RBTNhafta3, and RBTNhafta3 is checked last.
                        Select Case Hfta + 1
                            Case 1
                                Me.RBTNhafta1.Enabled = True
                                Me.RBTNhafta1.Checked = True
                            Case 2
                                Me.RBTNhafta2.Enabled = True
                                Me.RBTNhafta2.Checked = True
                            Case 3
                                Me.RBTNhafta3.Enabled = True
                                Me.RBTNhafta3.Checked = True
                            Case 4
                                Me.RBTNhafta4.Enabled = True
                                Me.RBTNhafta4.Checked = True
                            Case 5
                                Me.RBTNhafta5.Enabled = True
                                Me.RBTNhafta5.Checked = True
                            Case 6
                                Me.RBTNhafta6.Enabled = True
                                Me.RBTNhafta6.Checked = True
                        End Select
                        Me.GBoxButonlar.Enabled = True
                        Me.GBoxNöbetYerleriÖgrt.Enabled = True
                        Me.GBoxNöbetYerleriMY.Enabled = True
                        Me.GBoxMüdYrd.Enabled = True
                        Hfta = Hfta + 1
                    End If
                End If
            Next
            '  Nöbet Çizelgesindeki Haftaların Başlangıç Tarihleri:
            HaftaTarihAlÖgrt(TrhBsl)
            ' TrhBsl and TrhSon come from the last shown week. They stay empty strings when no
            ' week is ticked.
            HaftaTarihAlMüdYrd(TrhBsl, TrhSon)
        End With
    End Sub

    Private Sub BtnMüdYrdYerleştir_MouseClick(sender As Object, e As MouseEventArgs) Handles BtnMüdYrdYerleştir.MouseClick
        ' Both left and right clicks open the menu at the cursor's screen position.
        If e.Button = System.Windows.Forms.MouseButtons.Left Or e.Button = System.Windows.Forms.MouseButtons.Right Then
            MenuMüdYrdYerlestir.Show(System.Windows.Forms.Control.MousePosition)
        End If

    End Sub

    ''' <summary>
    ''' Writes column xStnNo of each GridMüdYrd row into column 3 of every GridNöbetciMüdYrd row
    ''' whose column 2 matches that row's column 1, overwriting what is there; Nothing cells become
    ''' empty through &amp; "" and are skipped.
    ''' </summary>
    Public Sub MüdürYrdYerlestir2(xStnNo As Integer)
        Dim i As Integer
        Dim xStnAd As String
        Dim xOgrtAd As String
        With Me.GridMüdYrd
            For SayN = 0 To .Rows.Count - 1
                i = xStnNo
                xStnAd = .Rows(SayN).Cells(1).Value.ToString
                xOgrtAd = .Rows(SayN).Cells(i).Value & ""
                If xOgrtAd <> "" Then
                    With Me.GridNöbetciMüdYrd
                        For SayN2 = 0 To .Rows.Count - 1
                            If .Rows(SayN2).Cells(2).Value.ToString = xStnAd Then
                                .Rows(SayN2).Cells(3).Value = Me.GridMüdYrd.Rows(SayN).Cells(i).Value & ""
                            End If
                        Next
                    End With
                End If
            Next
        End With
    End Sub

    Private Sub mnuItemYRL_Clicked(ByVal sender As Object, ByVal e As System.EventArgs)
        MenuMüdYrdYerlestir.Hide()
        Dim item As ToolStripMenuItem = TryCast(sender, ToolStripMenuItem)
        If item IsNot Nothing Then
            ' The third character of the item text, read with Val plus one, is the GridMüdYrd
            ' column, so a third character of 2 gives column 3.
            Call MüdürYrdYerlestir2(CInt(Val(Mid(item.Text, 3, 1)) + 1))
        End If
    End Sub

    ''' <summary>
    ''' For each GridMüdYrd row, fills the empty column 3 slots of matching GridNöbetciMüdYrd rows
    ''' with names taken in turn from column 2 to the last column, wrapping back to 2.
    ''' </summary>
    Public Sub MüdürYrdYerlestir1()
        Dim i As Integer
        Dim SayM As Integer
        Dim xStnAd As String
        With Me.GridMüdYrd
            For SayN = 0 To .Rows.Count - 1
                i = 2
                SayM = 0
                xStnAd = .Rows(SayN).Cells(1).Value.ToString
                Do
                    SayM = SayM + 1
                    ' SayM caps the search so a row whose name columns are all empty still ends:
                    ' with 5 columns there are 9 steps, three cycles over columns 2 to 4.
                    If SayM >= Me.GridMüdYrd.ColumnCount * 2 Then Exit Do
                    If .Rows(SayN).Cells(i).Value & "" = "" Then
                        'Nöbet Yerleştirmeden Ara Yerler
                        i = i + 1
                        If i > Me.GridMüdYrd.ColumnCount - 1 Then i = 2
                    Else
                        If .Rows(SayN).Cells(i).Value & "" <> "" Then
                            With Me.GridNöbetciMüdYrd
Siradaki:
                                For SayN2 = 0 To .Rows.Count - 1
                                    If .Rows(SayN2).Cells(2).Value.ToString = xStnAd And
                                        .Rows(SayN2).Cells(3).Value & "" = "" Then
                                        .Rows(SayN2).Cells(3).Value = Me.GridMüdYrd.Rows(SayN).Cells(i).Value & ""
                                        i = i + 1
                                        If i > Me.GridMüdYrd.ColumnCount - 1 Then i = 2
                                        ' Each fill restarts the scan from the first row, ending
                                        ' only when no matching empty slot remains. An empty
                                        ' column writes an empty value, so that slot is retried
                                        ' with the next column. For example, with names only in
                                        ' columns 3 and 4 and three slots, the slots get column 3,
                                        ' column 4, then column 2 (empty, retried) and finally
                                        ' column 3.
                                        GoTo Siradaki
                                    End If
                                Next
                            End With
                            Exit Do
                        Else
                            i = i + 1
                            If i > Me.GridMüdYrd.ColumnCount - 1 Then i = 2
                        End If
                    End If
                Loop
            Next
        End With
    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
    End Sub

End Class
