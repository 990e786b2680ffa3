Public Class BaslangicTestleri

    ''' <summary>
    ''' The start's own calls on an empty datanbt.mdb beside the program: BaglantıAc opens it and
    ''' TablolarınKontrolü makes the seven tables; a second run changes nothing.
    ''' </summary>
    <Fact>
    Public Sub Bos_veritabaninda_yedi_tablo_kolonlariyla_kurulur()
        Dim dosya As String = Application.StartupPath & IO.Path.DirectorySeparatorChar & "datanbt.mdb"
        IO.File.WriteAllBytes(dosya, New Byte() {})
        Try
            BaglantıAc()
            TablolarınKontrolü()
            Dim ilk As String = Tablolar()
            TablolarınKontrolü()
            Assert.Equal(ilk, Tablolar())
            Assert.Equal("Kurum: sıra kurumkodu ili okuladı müdür ögretimyılı resmibaslık düzenadsoyad düzenünvan bastarih bittarih" & vbLf &
                         "Ögretmenler: sıra kod adsoyad görev kadro branş" & vbLf &
                         "nöbetaçıklama: sıra v1" & vbLf &
                         "Nöbetler: sıra kod adsoyad nöbetgünü nyeri ndurum nkodu" & vbLf &
                         "NöbetYerleri: sıra yeradı PAZARTESİ SALI ÇARŞAMBA PERŞEMBE CUMA CUMARTESİ PAZAR" & vbLf &
                         "NöbetYerleriMüdYrd: sıra nöbetci PAZARTESİ SALI ÇARŞAMBA PERŞEMBE CUMA CUMARTESİ PAZAR" & vbLf &
                         "NöbetYeritarih: sıra tarih gün yerkodu yeradı nöbetci", ilk)
        Finally
            conn.Close()
            IO.File.Delete(dosya)
        End Try
    End Sub

    ''' <summary>
    ''' Each table of the database with its columns, one line a table.
    ''' </summary>
    Private Shared Function Tablolar() As String
        Dim satırlar As New List(Of String)
        Dim şema As ADODB.Recordset = conn.OpenSchema(ADODB.SchemaEnum.adSchemaTables)
        Do While Not şema.EOF
            Dim tablo As New ADODB.Recordset
            tablo.Open("select * from " & şema.Fields("TABLE_NAME").Value, conn, 2, 3)
            satırlar.Add(şema.Fields("TABLE_NAME").Value & ": " & String.Join(" ", Enumerable.Range(0, tablo.Fields.Count).Select(Function(i) tablo.Fields(i).Name)))
            tablo.Close()
            şema.MoveNext()
        Loop
        Return String.Join(vbLf, satırlar)
    End Function
End Class
