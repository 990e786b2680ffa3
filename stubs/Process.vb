' Stand-in for the Windows shell that opens a document in its viewer. Under Mono, starting a
' document throws for any file that is not executable, so the program's Process.Start(pdf) binds
' to this class of its root namespace: it hands the file to xdg-open without the shell.
Public Class Process
    Private ReadOnly izleyici As System.Diagnostics.Process

    Private Sub New(izleyici As System.Diagnostics.Process)
        Me.izleyici = izleyici
    End Sub

    Public Shared Function Start(fileName As String) As Process
        Return New Process(System.Diagnostics.Process.Start(New ProcessStartInfo("xdg-open", """" & fileName & """") With {.UseShellExecute = False}))
    End Function

    ''' <summary>
    ''' Ends the viewer started for the file; one that has already ended is left as it is.
    ''' </summary>
    Public Sub Kill()
        If Not izleyici.HasExited Then izleyici.Kill()
    End Sub
End Class
