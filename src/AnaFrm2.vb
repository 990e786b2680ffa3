''' <summary>
''' The program's main window in the larger program. Here it holds the start and is only read for
''' its icon; it is never shown.
''' </summary>
Public Class AnaFrm2
    Inherits System.Windows.Forms.Form

    Public Shared Sub Main()
        BaglantıAc()
        TablolarınKontrolü()
        Application.Run(New Frm6NöbetYeriBelirleme)
    End Sub
End Class
