Public Class Frm6YazdırTekTablo
    Public SatırYüksekligi As Integer
    Public FontSize As Integer
    Public HaftaSonuGöster As Boolean

    ''' <summary>
    ''' Runs on every close, both for TAMAM and for İPTAL.
    ''' </summary>
    Private Sub Frm6YazdırTekTablo_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Both boxes start at 1, so neither can be left empty or 0; YazdirTekTablo divides the
        ' page height by the row height.
        SatırYüksekligi = NumSatırYüksekligi.Value
        FontSize = NumFontSize.Value
        ' True leaves Saturday and Sunday out of the table.
        HaftaSonuGöster = CBoxHS.Checked
    End Sub
End Class
