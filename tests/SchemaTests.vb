Imports System.Configuration
Imports System.Data.SqlClient

''' <summary>
''' The CYDAZO objects of src/DATA/CYDAZO.sql, driven through the program's own DAL and
''' genleDegiskenler against the database named by the "SQL" connection string: the location
''' tree function, the tax and identity number checks, the move of a paid ticket and the account
''' balance view.
''' </summary>
Public Class SchemaTests
    Implements IDisposable

    ''' <summary>The rows a test made, deleted again in reverse order when it ends.</summary>
    Private ReadOnly silinecekler As New List(Of String)

    Public Sub Dispose() Implements IDisposable.Dispose
        Dim d As New DAL
        For i As Integer = silinecekler.Count - 1 To 0 Step -1
            d.kaydet_Satir(silinecekler(i))
        Next
    End Sub

    ''' <summary>One value of a parameterised query, read straight from the database.</summary>
    Private Shared Function Oku(ByVal sql As String, ParamArray ByVal degerler() As Object) As Object
        Using b As New SqlConnection(ConfigurationManager.ConnectionStrings("SQL").ConnectionString)
            b.Open()
            Using cmd As New SqlCommand(sql, b)
                For i As Integer = 0 To degerler.Length - 1
                    cmd.Parameters.AddWithValue("@p" & i, degerler(i))
                Next
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    Private Function Kaydet(ByVal tablo As String, ByVal ht As Hashtable) As Integer
        Dim d As New DAL
        ht("ID") = 0
        d.row_Save(tablo, ht, DAL.Tur.Kaydet)
        Assert.NotEqual("E", d.E)
        silinecekler.Add("DELETE FROM " & tablo & " WHERE ID = " & d.E)
        Return CInt(d.E)
    End Function

    <Fact>
    Public Sub LOKASYONALT_sube_bolum_masa_agacinda_alttakileri_verir()
        Dim sube As Integer = Kaydet("LOKASYON", New Hashtable From {{"USTID", 0}, {"ADI", "Test Şube"}})
        Dim bolum As Integer = Kaydet("LOKASYON", New Hashtable From {{"USTID", sube}, {"ADI", "Test Bölüm"}})
        Dim masa As Integer = Kaydet("LOKASYON", New Hashtable From {{"USTID", bolum}, {"ADI", "Test Masa"}})
        For Each lokasyon As Integer In {sube, bolum, masa}
            Kaydet("CARI", New Hashtable From {{"TURU", 2}, {"ADI", "Garson " & lokasyon}, {"LOKASYONID", lokasyon}})
        Next

        ' The branch filter of the reports reaches the staff of all three levels, a section its
        ' own and its tables'.
        Dim d As New DAL
        Assert.Equal("3", d.Degerver("SELECT COUNT(ID) FROM CARI WHERE " & lokasyon_sorgu_cari(sube)))
        Assert.Equal("2", d.Degerver("SELECT COUNT(ID) FROM CARI WHERE " & lokasyon_sorgu_cari(bolum)))
        Assert.Equal("1", d.Degerver("SELECT COUNT(ID) FROM CARI WHERE " & lokasyon_sorgu_cari(masa)))
    End Sub

    <Theory>
    <InlineData("1234567890", True)>
    <InlineData("1234567891", False)>
    <InlineData("10000000146", True)>
    <InlineData("10000000147", False)>
    Public Sub Vergi_ve_TC_kimlik_numarasi_denetlenir(ByVal numara As String, ByVal gecerli As Boolean)
        Assert.Equal(gecerli, FirmaVergiKontrol(numara))
    End Sub

    <Fact>
    Public Sub GECICITOASIL_odenen_adisyonu_kalici_fise_tasir()
        Dim d As New DAL
        Dim stok As Integer = Kaydet("STOK", New Hashtable From {{"ADI", "Test Çay"}})
        Kaydet("STOKBARKOD", New Hashtable From {{"STOKID", stok}, {"BIRIMID", 1}, {"BARKOD", "T" & stok}, {"FIYAT1", 10}, {"ALISFIYATI", 4}})
        Dim fis As Integer = d.kaydet_Satir_ver("INSERT INTO BASLIK (NOTU) VALUES ('') SELECT ID FROM BASLIK WHERE  ID = SCOPE_IDENTITY()")
        silinecekler.Add("DELETE FROM BASLIK WHERE ID = " & fis)
        silinecekler.Add("DELETE FROM FISDETAY WHERE FISID = " & fis)
        silinecekler.Add("DELETE FROM CARIHESAP WHERE FISID = " & fis)
        Assert.NotEqual(0, fis)

        ' An open ticket as the sales screen saves it: header, then its line keyed by FOREGEN_KEY.
        Dim adisyon As New ArrayList From {
            New Hashtable From {{"ID", 0}, {"TABLO", "GECICIBASLIK"}, {"LOKASYONID", 1}, {"MASAID", 3}, {"MASALOKASYONID", 2},
                                {"TARIH", Date.Now}, {"TUTAR", 20}, {"ODENEN", 0}, {"ANAFISID", fis}, {"KASANO", 1}, {"KISI", 1}, {"IS", "KAYIT"}},
            New Hashtable From {{"ID", ""}, {"TABLO", "GECICIFISDETAY"}, {"FISID", "FOREGEN_KEY"}, {"STOKID", stok}, {"BARKOD", "T" & stok},
                                {"CARPAN", 1}, {"ADI", "Test Çay"}, {"YON", -1}, {"MIKTAR", 2}, {"FIYAT", 10}, {"TUTAR", 20}, {"KDV", 10},
                                {"INDIRIM", "0"}, {"PUAN", 0}, {"DURUM", 0}, {"DEPARTMANID", 1}, {"YAZICI", ""}, {"YAZILDI", 1},
                                {"ASILFIYAT", 10}, {"EKFIYATTOPLAMI", 0}, {"URUNEK", ""}, {"PERSONELID", 1}, {"SECILEN", ""},
                                {"ODENDI", 1}, {"SANDALYE", 1}, {"IS", "KAYIT"}}}
        d.row_Save_TRANS(adisyon)
        Dim gecici As Integer = CInt(d.E)

        ' The entry Tahsilat adds last once the ticket is paid.
        d.row_Save_TRANS(New ArrayList From {
            New Hashtable From {{"ID", gecici}, {"FISID", fis}, {"TABLO", "GECICITOASIL"}, {"IS", "KAYIT"}}})
        Assert.NotEqual("E", d.E)

        Assert.Equal(1, CInt(Oku("SELECT COUNT(ID) FROM FISDETAY WHERE FISID = @p0 AND STOKID = @p1 AND MIKTAR = 2 AND TUTAR = 20 AND ISLEMTURU = 0", fis, stok)))
        Assert.Equal(4D, CDec(Oku("SELECT ALISFIYATI FROM FISDETAY WHERE FISID = @p0", fis)))
        Assert.Equal(0, CInt(Oku("SELECT COUNT(ID) FROM GECICIBASLIK WHERE ID = @p0", gecici)))
        Assert.Equal(0, CInt(Oku("SELECT COUNT(ID) FROM GECICIFISDETAY WHERE FISID = @p0", gecici)))
    End Sub

    <Fact>
    Public Sub CARIBAKIYE_veresiye_satis_ve_tahsilattan_sonra_kalan_borcu_verir()
        Dim d As New DAL
        Dim cari As Integer = Kaydet("CARI", New Hashtable From {{"TURU", 1}, {"ADI", "Test Müşteri"}})
        Dim fis As Integer = d.kaydet_Satir_ver("INSERT INTO BASLIK (NOTU) VALUES ('') SELECT ID FROM BASLIK WHERE  ID = SCOPE_IDENTITY()")
        silinecekler.Add("DELETE FROM BASLIK WHERE ID = " & fis)
        silinecekler.Add("DELETE FROM FISDETAY WHERE FISID = " & fis)
        silinecekler.Add("DELETE FROM CARIHESAP WHERE FISID = " & fis)

        ' A sale of 100 put on account (F7), booked as Tahsilat books it: the type-1 counter entry
        ' and the type-8 payment row. No till number, so no till's day-end total sees these rows.
        Dim satis As New ArrayList
        For Each satir As Object() In {New Object() {"1", 0, 100}, New Object() {"8", 100, 0}}
            satis.Add(New Hashtable From {{"ID", 0}, {"TABLO", "CARIHESAP"}, {"FISID", fis}, {"CARIID", cari}, {"ODEMETIPI", satir(0)},
                                          {"PARABIRIMI", "1"}, {"KUR", "1"}, {"ALACAK", satir(1)}, {"BORC", satir(2)}, {"TARIH", Date.Now},
                                          {"NOTU", ""}, {"IS", "KAYIT"}})
        Next
        d.row_Save_TRANS(satis)
        Assert.NotEqual("E", d.E)

        ' A cash payment of 30 entered on the account card.
        Kaydet("CARIHESAP", New Hashtable From {{"FISID", "0"}, {"CARIID", cari}, {"ODEMETIPI", "2"}, {"PARABIRIMI", "1"}, {"KUR", "1"},
                                                {"TARIH", Date.Now}, {"ALACAK", 30}, {"BORC", 0}, {"NOTU", ""}})

        Assert.Equal(70D, CDec(Oku("SELECT SUM(BORC - ALACAK) FROM CARIBAKIYE WHERE ID = @p0", cari)))
        Assert.Equal("TL", CStr(Oku("SELECT MAX(PARABIRIMI) FROM CARIBAKIYE WHERE ID = @p0", cari)))
    End Sub

End Class
