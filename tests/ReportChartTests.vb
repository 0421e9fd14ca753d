Imports System.Collections
Imports System.Data
Imports System.Drawing
Imports System.Windows.Forms
Imports IXVERA
Imports Microsoft.VisualBasic.PowerPacks
Imports Xunit

''' <summary>
''' The order line's frame on the POS screen, the statement and label reports of fastreportCLS
''' with the data the program registers, and the payment-type chart of the main window. All but
''' the frame need the CYDAZO database behind the "SQL" connection string; the reports also need
''' the RAPOR templates beside the test assembly and are opened in preview, whose rows are read
''' back from the preview window. Rows are marked and removed again.
''' </summary>
<Collection("Ana pencere")>
Public Class ReportChartTests

    ''' <summary>Clicks a control as the mouse would (raises its Click).</summary>
    Private Class Tiklayici
        Inherits Control
        Public Sub Tikla(ByVal hedef As Control)
            InvokeOnClick(hedef, EventArgs.Empty)
        End Sub
    End Class

    Private Shared Function cerceve(ByVal s As satir) As RectangleShape
        Return CType(s.Controls.OfType(Of ShapeContainer)().Single().Shapes(0), RectangleShape)
    End Function

    ''' <summary>A click on the line's frame area, as on the POS screen.</summary>
    Private Shared Sub cerceveye_tikla(ByVal s As satir)
        Call New Tiklayici().Tikla(s.Controls.OfType(Of ShapeContainer)().Single())
    End Sub

    <Fact>
    Public Sub Siparis_satiri_secilince_cercevesi_mavi_olur_ve_secim_sayilir()
        Dim liste As New Panel With {.Tag = 0}
        Dim s As New satir
        liste.Controls.Add(s)

        cerceveye_tikla(s)
        Assert.Equal(Color.Blue, cerceve(s).BorderColor)
        Assert.Equal(1, CInt(liste.Tag))

        cerceveye_tikla(s)
        Assert.Equal(Color.Gainsboro, cerceve(s).BorderColor)
        Assert.Equal(0, CInt(liste.Tag))
    End Sub

    <Fact>
    Public Sub Odenmis_siparis_satiri_secilemez()
        Dim liste As New Panel With {.Tag = 0}
        Dim s As New satir
        liste.Controls.Add(s)
        s.ODENDI = 1

        cerceveye_tikla(s)
        Assert.Equal(Color.Gainsboro, cerceve(s).BorderColor)
        Assert.Equal(0, CInt(liste.Tag))
    End Sub

    Private Shared Function Kaydet(ByVal tablo As String, ByVal ht As Hashtable) As Integer
        Dim d As New DAL
        ht("ID") = 0
        d.row_Save(tablo, ht, DAL.Tur.Kaydet)
        Assert.NotEqual("E", d.E)
        Return CInt(d.E)
    End Function

    ''' <summary>The rows of the preview window the report opened (and closes it).</summary>
    Private Shared Function onizleme_satirlari(ByVal raporAdi As String) As List(Of String)
        Dim onizleme As Form = Application.OpenForms.Cast(Of Form)().Last(Function(f) f.Text = raporAdi)
        Try
            Dim grd As DataGridView = onizleme.Controls.OfType(Of DataGridView)().Single()
            Return grd.Rows.Cast(Of DataGridViewRow)().Select(Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell)().Select(Function(c) CStr(c.Value)))).ToList()
        Finally
            onizleme.Close()
        End Try
    End Function

    Private Shared Sub rapor_klasoru()
        rapor_yolu = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "RAPOR") & "\"
    End Sub

    <Fact>
    Public Sub Etiket_raporu_secilen_barkodlarin_urunlerini_listeler()
        rapor_klasoru()
        Dim ek As String = Guid.NewGuid.ToString("N").Substring(0, 8)
        Dim barkodlar As New List(Of String)
        Try
            For Each urun As String In {"Çay " & ek, "Simit " & ek, "Ayran " & ek}
                Dim stok As Integer = Kaydet("STOK", New Hashtable From {{"ADI", urun}})
                Dim barkod As String = "29" & ek & barkodlar.Count
                Kaydet("STOKBARKOD", New Hashtable From {{"STOKID", stok}, {"BARKOD", barkod}, {"FIYAT1", "12.50"}})
                barkodlar.Add(barkod)
            Next

            ' Labels for the first two products only, as etiketYaz passes them.
            Call New fastreportCLS().etiket({barkodlar(0), barkodlar(1)}, fastreportCLS.islem.onizle, 0)

            Dim satirlar As List(Of String) = onizleme_satirlari("raf")
            Assert.Contains(satirlar, Function(r) r.Contains("Çay " & ek) AndAlso r.Contains(barkodlar(0)) AndAlso r.Contains("12.5"))
            Assert.Contains(satirlar, Function(r) r.Contains("Simit " & ek) AndAlso r.Contains(barkodlar(1)))
            Assert.DoesNotContain(satirlar, Function(r) r.Contains(barkodlar(2)))
        Finally
            Call New DAL().kaydet_Satir("DELETE FROM STOK WHERE ADI LIKE '% " & ek & "'")
        End Try
    End Sub

    <Fact>
    Public Sub Cari_ekstresi_secilen_carinin_hareketlerini_listeler()
        rapor_klasoru()
        Dim ek As String = Guid.NewGuid.ToString("N").Substring(0, 8)
        Dim cari As Integer = Kaydet("CARI", New Hashtable From {{"TURU", 1}, {"ADI", "Ekstre " & ek}})
        Dim baska As Integer = Kaydet("CARI", New Hashtable From {{"TURU", 1}, {"ADI", "Başka " & ek}})
        Try
            Kaydet("CARIHESAP", New Hashtable From {{"CARIID", cari}, {"ODEMETIPI", 1}, {"BORC", "7531.00"}, {"TARIH", Now}})
            Kaydet("CARIHESAP", New Hashtable From {{"CARIID", cari}, {"ODEMETIPI", 2}, {"ALACAK", "8642.00"}, {"TARIH", Now}})
            Kaydet("CARIHESAP", New Hashtable From {{"CARIID", baska}, {"ODEMETIPI", 1}, {"BORC", "9753.00"}, {"TARIH", Now}})

            Dim sorgu As String = "SELECT T1.CARIID, T1.ID, T1.FISID, T1.BELGETURU, T1.TARIH, T1.PARABIRIMI, T1.ALACAK, T1.BORC, CARI.ADI FROM CARIEXTRALER AS T1 LEFT OUTER JOIN CARI ON T1.CARIID = CARI.ID WHERE (T1.CARIID = " & cari & ") ORDER BY T1.ID"
            Call New fastreportCLS().Rapor(sorgu, "cariextre.frx", "CARIEXTRE", fastreportCLS.islem.onizle)

            Dim satirlar As List(Of String) = onizleme_satirlari("cariextre")
            Assert.Contains(satirlar, Function(r) r.Contains("Ekstre " & ek))
            Assert.Contains(satirlar, Function(r) r.Contains("7531"))
            Assert.Contains(satirlar, Function(r) r.Contains("8642"))
            Assert.DoesNotContain(satirlar, Function(r) r.Contains("9753"))
        Finally
            Dim d As New DAL
            d.kaydet_Satir("DELETE FROM CARIHESAP WHERE CARIID IN (" & cari & "," & baska & ")")
            d.kaydet_Satir("DELETE FROM CARI WHERE ID IN (" & cari & "," & baska & ")")
        End Try
    End Sub

    ''' <summary>The table behind the main window's payment-type pie (Chart2), as mWorker1 fills it.</summary>
    Private Shared Function odeme_grafigi(ByVal g As giris) As DataTable
        Dim bitti As Boolean = False
        Dim bekle As New System.ComponentModel.RunWorkerCompletedEventHandler(Sub(a, b) bitti = True)
        Dim son As Date = Now.AddSeconds(30)
        Do While g.mWorker1.IsBusy AndAlso Now < son
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        AddHandler g.mWorker1.RunWorkerCompleted, bekle
        g.mWorker1.RunWorkerAsync()
        Do Until bitti OrElse Now > son
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        RemoveHandler g.mWorker1.RunWorkerCompleted, bekle
        Assert.True(bitti)
        Assert.Equal("AD", g.Chart2.Series(0).XValueMember)
        Assert.Equal("ALACAK", g.Chart2.Series(0).YValueMembers)
        Return CType(g.Chart2.DataSource, DataTable)
    End Function

    Private Shared Function tutari(ByVal grafik As DataTable, ByVal odemeTipi As String) As Decimal
        For Each r As DataRow In grafik.Rows
            If CStr(r("AD")) = odemeTipi Then Return CDec(r("ALACAK"))
        Next
        Return 0D
    End Function

    <Fact>
    Public Sub Ana_ekran_grafigi_acik_gunun_odeme_tiplerini_gosterir()
        Dim notu As String = "GRAFIKTEST-" & Guid.NewGuid.ToString("N").Substring(0, 12)
        Dim d As New DAL
        Dim kart As String = CStr(d.Degerver("SELECT AD FROM ODEMETIPLARI WHERE ID = 3"))
        Dim satis As String = CStr(d.Degerver("SELECT AD FROM ODEMETIPLARI WHERE ID = 1"))
        Using g As New giris, oturum As Timer = oturum_acan()
            Try
                Dim once As Decimal = tutari(odeme_grafigi(g), kart)
                ' Only the open day (ZNO 0) counts, and a sale (type 1) is no payment type.
                Kaydet("CARIHESAP", New Hashtable From {{"ODEMETIPI", 3}, {"ALACAK", "123.45"}, {"ZNO", 0}, {"NOTU", notu}, {"TARIH", Now}})
                Kaydet("CARIHESAP", New Hashtable From {{"ODEMETIPI", 3}, {"ALACAK", "1000.00"}, {"ZNO", 99999}, {"NOTU", notu}, {"TARIH", Now}})
                Kaydet("CARIHESAP", New Hashtable From {{"ODEMETIPI", 1}, {"ALACAK", "50.00"}, {"ZNO", 0}, {"NOTU", notu}, {"TARIH", Now}})

                Dim grafik As DataTable = odeme_grafigi(g)
                Assert.Equal(once + 123.45D, tutari(grafik, kart))
                Assert.Equal(0D, tutari(grafik, satis))
            Finally
                d.kaydet_Satir("DELETE FROM CARIHESAP WHERE NOTU = '" & notu & "'")
                ' the start-up's login is answered here, not inside a later test
                Dim son As Date = Now.AddSeconds(60)
                Do While g.sabitleriOku.IsBusy AndAlso Now < son
                    Application.DoEvents()
                    Threading.Thread.Sleep(10)
                Loop
            End Try
        End Using
    End Sub

End Class

''' <summary>
''' The main window opens its login modally; beside the other form tests it left their buttons
''' unclickable under Mono, so these tests run alone, after the others.
''' </summary>
<CollectionDefinition("Ana pencere", DisableParallelization:=True)>
Public Class AnaPencereKoleksiyonu
End Class
