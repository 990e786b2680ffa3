' Stand-in for the Windows shell that opens a document in its viewer. Under Mono, starting a
' document throws for any file that is not executable, so the program's Process.Start(pdf) binds
' to this class of its root namespace: it hands the file to xdg-open without the shell.
Public Class Process
    Public Shared Sub Start(fileName As String)
        System.Diagnostics.Process.Start(New ProcessStartInfo("xdg-open", """" & fileName & """") With {.UseShellExecute = False})
    End Sub
End Class
