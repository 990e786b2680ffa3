Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test gets a database file of its own, opened through the program's connection, with the
''' tables that TablolarınKontrolü makes. The file and any window go when the test ends.
''' </summary>
Public MustInherit Class VeritabaniTesti
    Implements IDisposable

    Private ReadOnly dosya As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".mdb")

    Protected Sub New()
        IO.File.WriteAllBytes(dosya, New Byte() {})
        conn = New ADODB.Connection
        conn.Open("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dosya)
        TablolarınKontrolü()
    End Sub

    ''' <summary>
    ''' Adds one row through the program's recordset calls: field names and values in turn.
    ''' </summary>
    Protected Shared Sub Ekle(tablo As String, ParamArray alanlar As String())
        Dim kayıt As New ADODB.Recordset
        kayıt.Open("select * from " & tablo, conn, 2, 3)
        kayıt.AddNew()
        For i As Integer = 0 To alanlar.Length - 1 Step 2
            kayıt.Fields(alanlar(i)).Value = alanlar(i + 1)
        Next
        kayıt.Update()
        kayıt.Close()
    End Sub

    ''' <summary>
    ''' Every row of a table, each as its field names and values.
    ''' </summary>
    Protected Shared Function Satırlar(tablo As String) As List(Of Dictionary(Of String, String))
        Dim liste As New List(Of Dictionary(Of String, String))
        Dim kayıt As New ADODB.Recordset
        kayıt.Open("select * from " & tablo, conn, 2, 3)
        Do While Not kayıt.EOF
            Dim satır As New Dictionary(Of String, String)
            For i As Integer = 0 To kayıt.Fields.Count - 1
                satır(kayıt.Fields(i).Name) = kayıt.Fields(i).Value & ""
            Next
            liste.Add(satır)
            kayıt.MoveNext()
        Loop
        kayıt.Close()
        Return liste
    End Function

    ''' <summary>
    ''' A school whose term runs from Wednesday 17.09.2025 to 31.10.2025: BAHÇE with two slots on
    ''' weekdays (codes 11, 12), KANTİN with one on Monday and Wednesday (21), three teachers, two
    ''' of them with a saved duty (Mehmet's SABİT), the principal, two assistant principals (list
    ''' MY1 has no one on Friday).
    ''' </summary>
    Protected Shared Sub OkulEkle()
        Ekle("Kurum", "okuladı", "ATATÜRK LİSESİ", "müdür", "Hasan Çelik", "bastarih", "17.09.2025", "bittarih", "31.10.2025")
        Ekle("NöbetYerleri", "sıra", "1", "yeradı", "BAHÇE", "PAZARTESİ", "2", "SALI", "2", "ÇARŞAMBA", "2", "PERŞEMBE", "2", "CUMA", "2")
        Ekle("NöbetYerleri", "sıra", "2", "yeradı", "KANTİN", "PAZARTESİ", "1", "ÇARŞAMBA", "1")
        Ekle("Ögretmenler", "kod", "101", "adsoyad", "Ayşe Yılmaz", "görev", "Öğretmen")
        Ekle("Ögretmenler", "kod", "102", "adsoyad", "Mehmet Şahin", "görev", "Öğretmen")
        Ekle("Ögretmenler", "kod", "103", "adsoyad", "Gülşen Öztürk", "görev", "Öğretmen")
        Ekle("Ögretmenler", "kod", "201", "adsoyad", "Hasan Çelik", "görev", "Müdür")
        Ekle("Ögretmenler", "kod", "202", "adsoyad", "Zeynep Koç", "görev", "Müdür Yardımcısı")
        Ekle("Ögretmenler", "kod", "203", "adsoyad", "Ali Erdem", "görev", "Müdür Yardımcısı")
        Ekle("Nöbetler", "kod", "101", "adsoyad", "Ayşe Yılmaz", "nöbetgünü", "PAZARTESİ", "nyeri", "1) BAHÇE", "ndurum", "DÖNERLİ", "nkodu", "11")
        Ekle("Nöbetler", "kod", "102", "adsoyad", "Mehmet Şahin", "nöbetgünü", "SALI", "nyeri", "1) BAHÇE", "ndurum", "SABİT", "nkodu", "12")
        Ekle("NöbetYerleriMüdYrd", "sıra", "1", "PAZARTESİ", "Zeynep Koç", "SALI", "Ali Erdem", "ÇARŞAMBA", "Zeynep Koç", "PERŞEMBE", "Ali Erdem")
        Ekle("NöbetYerleriMüdYrd", "sıra", "2", "PAZARTESİ", "Ali Erdem", "SALI", "Zeynep Koç", "ÇARŞAMBA", "Ali Erdem", "PERŞEMBE", "Zeynep Koç", "CUMA", "Ali Erdem")
        Ekle("nöbetaçıklama", "sıra", "1", "v1", "Nöbet defteri her gün imzalanır.")
    End Sub

    ''' <summary>
    ''' The window as the start opens it on the school above: its Load has run.
    ''' </summary>
    Protected Shared Function PencereAç() As Frm6NöbetYeriBelirleme
        OkulEkle()
        Dim pencere As New Frm6NöbetYeriBelirleme
        pencere.Show()
        Application.DoEvents()
        Return pencere
    End Function

    ''' <summary>
    ''' A mouse click or double-click on a grid cell, raised as the grid raises it.
    ''' </summary>
    Protected Shared Sub Tıkla(grid As DataGridView, sütun As Integer, satır As Integer, Optional çift As Boolean = False)
        grid.CurrentCell = grid.Rows(satır).Cells(sütun)
        GetType(DataGridView).GetMethod(If(çift, "OnCellDoubleClick", "OnCellClick"), BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(sütun, satır)})
    End Sub

    ''' <summary>
    ''' One column of the places grid, rows 1 on.
    ''' </summary>
    Protected Shared Function Sütun(pencere As Frm6NöbetYeriBelirleme, gün As Integer) As String()
        Return Enumerable.Range(1, pencere.GridNöbetYerleri.Rows.Count - 1).Select(Function(satır) CStr(pencere.GridNöbetYerleri.Rows(satır).Cells(gün).Value & "")).ToArray()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each açık As Form In Application.OpenForms.Cast(Of Form)().ToList()
            açık.Dispose()
        Next
        If conn IsNot Nothing Then conn.Close()
        IO.File.Delete(dosya)
    End Sub
End Class
