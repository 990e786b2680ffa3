' Stand-in for Microsoft.Office.Interop.Excel. Excel is a host program that is not here and there is
' no COM; this Application presents itself as Excel 2016 so that the program's version check runs.
Namespace Microsoft.Office.Interop.Excel

    Public Class Application
        Public ReadOnly Property Version As String = "16.0"

        Public Sub Quit()
        End Sub
    End Class

End Namespace
