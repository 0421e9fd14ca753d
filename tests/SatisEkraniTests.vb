Imports System.Reflection
Imports System.Windows.Forms
Imports IXVERA
Imports Xunit

''' <summary>
''' The sales screen satisEkrani through its own handlers, as a cashier uses it. The program is
''' started as giris starts it (constants read, staff 1234 logged in through sifre), then the
''' screen's default instance is opened, because its dialogs write back to that instance. Each test
''' makes its own product group and products with unique barcodes and removes them again. Needs
''' the CYDAZO database behind the "SQL" connection string and an X display.
''' </summary>
<Collection("satis ekrani")>
Public Class SatisEkraniTests
    Inherits SatisEkraniTabani

    ''' <summary>
    ''' Each test builds on a fresh instance, so this constructor and Dispose bracket every test.
    ''' The constructor records a product group and two products in the database, and Dispose
    ''' removes them together with any tickets they ended up on. A test sets the shared program
    ''' globals it needs (restaurant mode, active table), calls Ac, and then drives the screen. It
    ''' scans barcodes with Okut, presses buttons through Bas, or calls named handlers through
    ''' Cagir. Answers for dialogs are registered with Cevapla before the action that opens them.
    ''' Results are read back from the satir lines on urunlerPaneli and from the screen's total
    ''' labels.
    ''' </summary>
    Private ReadOnly grupAdi As String = "Test grubu " & Guid.NewGuid.ToString("N").Substring(0, 8)
    ''' <summary>
    ''' The identity of this test's STOKGRUP row: Urun files products under it, the kitchen tests
    ''' point its YAZICI at a test printer, and Dispose deletes it last.
    ''' </summary>
    Private grupID As Integer
    ''' <summary>
    ''' The STOK IDs made through Urun, deleted one by one in Dispose.
    ''' </summary>
    Private ReadOnly stoklar As New List(Of Integer)
    ''' <summary>
    ''' Kept already wrapped in single quotes, so String.Join(", ", barkodlar) is a ready SQL IN
    ''' list, e.g. '&lt;prefix&gt;065', '&lt;prefix&gt;066'. The constructor always adds two, so the
    ''' IN lists in Dispose are never empty.
    ''' </summary>
    Private ReadOnly barkodlar As New List(Of String)

    ''' <summary>
    ''' Runs before each test: sets the paths and till identity the screen reads, then seeds the
    ''' group and the products A and B that most assertions count on.
    ''' </summary>
    Public Sub New()
        MyBase.New("8")
        ' The DATA folder beside the test assembly, because the test host starts from elsewhere;
        ' it must be set before Ac opens the screen.
        Data_yolu = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "DATA") & IO.Path.DirectorySeparatorChar
        ' A till nobody registered: its licence hash cannot be the one bsn keeps.
        _CpuId = "SATISTEST-" & Guid.NewGuid.ToString("N")
        ' The INSERT and the SELECT on SCOPE_IDENTITY() run in one batch, so the returned value is
        ' the new group's ID. The GUID suffix keeps the group's button text unique, which the
        ' Single lookup in the first test depends on.
        grupID = d.kaydet_Satir_ver("INSERT INTO STOKGRUP (USTID, ADI, ZEMINRENGI, MOUSERENGI, KISAYOL, YAZICI) VALUES (0, '" & grupAdi & "', '#4682B4', '#87CEEB', 1, ''); SELECT ID FROM STOKGRUP WHERE ID = SCOPE_IDENTITY()")
        ' Test Çay at 10 and Test Simit at 2.5; with one of each, the totals below come to 10 +
        ' 2.5 = 12.50.
        Urun("A", "Test Çay", 10)
        Urun("B", "Test Simit", 2.5)
    End Sub

    ''' <summary>
    ''' The order matters: BASLIK rows are found through GECICIBASLIK.ANAFISID, and IPTALBASLIK rows
    ''' through IPTALFISDETAY.FISID. Each header therefore goes before the detail or header table it
    ''' is looked up through.
    ''' </summary>
    Public Overrides Sub Dispose()
        MyBase.Dispose()
        ' Tickets the tests left on tables, in the void tables or half paid.
        Dim satirlari As String = "SELECT FISID FROM {0} WHERE BARKOD IN (" & String.Join(", ", barkodlar) & ")"
        ' {0} takes the detail table's name, so one template serves both the temporary and the
        ' void tables.
        d.kaydet_Satir("DELETE FROM BASLIK WHERE ID IN (SELECT ANAFISID FROM GECICIBASLIK WHERE ID IN (" & String.Format(satirlari, "GECICIFISDETAY") & "))")
        d.kaydet_Satir("DELETE FROM GECICIBASLIK WHERE ID IN (" & String.Format(satirlari, "GECICIFISDETAY") & ")")
        d.kaydet_Satir("DELETE FROM IPTALBASLIK WHERE ID IN (" & String.Format(satirlari, "IPTALFISDETAY") & ")")
        ' The void details go after their headers, because the header delete above selects through
        ' them.
        d.kaydet_Satir("DELETE FROM IPTALFISDETAY WHERE BARKOD IN (" & String.Join(", ", barkodlar) & ")")
        For Each id As Integer In stoklar
            d.kaydet_Satir("DELETE FROM STOK WHERE ID = " & id)
        Next
        ' The group goes last, after the products filed under it.
        d.kaydet_Satir("DELETE FROM STOKGRUP WHERE ID = " & grupID)
    End Sub

    ''' <summary>A product of the test group; its barcode is the test prefix and the code.</summary>
    Private Function Urun(ByVal kod As String, ByVal adi As String, ByVal fiyat As Double, Optional ByVal barkod As String = "") As String
        ' Without an explicit barcode, the code letter's character code is appended as three
        ' digits: "A" gives the prefix & "065", "B" gives "066", and "S" gives "083". The scale
        ' tests pass their own barcode instead.
        If barkod = "" Then barkod = on_ek & Asc(kod).ToString("000")
        Dim id As Integer = d.kaydet_Satir_ver("INSERT INTO STOK (ADI, STOKGRUPID, DEPARTMANID) VALUES ('" & adi & "', " & grupID & ", 1); SELECT ID FROM STOK WHERE ID = SCOPE_IDENTITY()")
        stoklar.Add(id)
        ' Stored quoted for the SQL IN lists in Dispose.
        barkodlar.Add("'" & barkod & "'")
        ' The invariant culture writes 2.5 as "2.5". A comma decimal would add a column to the
        ' VALUES list. A price of 0 leaves the product without a price, which the price-prompt
        ' test relies on.
        d.kaydet_Satir("INSERT INTO STOKBARKOD (STOKID, BIRIMID, BARKOD, FIYAT1, FIYAT2, FIYAT3, FIYAT4, FIYAT5) VALUES (" & id & ", 1, '" & barkod & "', " & fiyat.ToString(Globalization.CultureInfo.InvariantCulture) & ", 0, 0, 0, 0)")
        Return barkod
    End Function

    ''' <summary>A press on one of the screen's buttons: their handlers run on MouseDown.</summary>
    Private Sub Bas(ByVal yontem As String, ByVal dugme As Control)
        ' Calls the named handler on the screen f with a single left press at (5, 5), the
        ' MouseEventArgs those handlers take.
        Cagir(f, yontem, dugme, New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
    End Sub

    ''' <summary>Every button of a dialog, however deep in its panels.</summary>
    Private Shared Function Dugmeler(ByVal kap As Control) As List(Of Button)
        ' Depth first: a container's own buttons are listed before those of its children, so
        ' buttons nested in panels are found too. Callers use Single, which throws if two buttons
        ' match.
        Dim liste As New List(Of Button)
        For Each c As Control In kap.Controls
            If TypeOf c Is Button Then liste.Add(DirectCast(c, Button))
            liste.AddRange(Dugmeler(c))
        Next
        Return liste
    End Function

    ''' <summary>Answers the void reason dialog with a reason of this test, which it returns.</summary>
    Private Function Sebep_sorulunca_yazilir() As String
        ' The on_ek suffix makes the reason unique to this run, so the void rows can be found by
        ' it later.
        Dim sebep As String = "Test sebebi " & on_ek
        ' Registered before the press that opens the dialog, so the answer is waiting when it
        ' shows.
        Cevapla(Of iptalsebebiFRM)(Sub(i)
                                       i.nottext.Text = sebep
                                       i.sec.PerformClick()
                                   End Sub)
        Return sebep
    End Function

    Private Function Satirlar() As List(Of satir)
        ' Only satir controls count, in the panel's control order. The tests index them as the
        ' lines were added: (0) is the first scan.
        Return f.urunlerPaneli.Controls.OfType(Of satir)().ToList()
    End Function

    <Fact>
    Public Sub Ekran_grup_ve_urun_dugmeleriyle_acilir_ve_urun_dugmesi_satar()
        Ac()
        ' There must be exactly one button with the group's unique name; Single fails on none or
        ' on several.
        Dim grup As Button = f.grp.Controls.OfType(Of Button)().Single(Function(b) b.Text = grupAdi)
        ' Pressing the group is what fills ugrp with that group's product buttons, searched on the
        ' next line.
        Bas("grup_Click", grup)
        Dim cay As Button = f.ugrp.Controls.OfType(Of Button)().Single(Function(b) b.Text = "Test Çay")

        Bas("urun_Click", cay)

        Assert.Equal("Test Çay", Satirlar().Single().ADI)
        Assert.Equal("10.00", f.urunler_kalan_toplam.Text)
    End Sub

    <Fact>
    Public Sub Barkod_okutulunca_satir_eklenir_ve_toplamlar_yenilenir()
        Ac()
        ' The two scans add 10 + 2.5 = 12.50; there is no discount, so the remaining total equals
        ' the total.
        Okut(Barkod("A"))
        Okut(Barkod("B"))

        Assert.Equal(2, Satirlar().Count)
        Assert.Equal("12.50", f.urunler_toplam.Text)
        Assert.Equal("12.50", f.urunler_kalan_toplam.Text)
        Assert.Equal("2", f.satiradeti.Text)
    End Sub

    <Fact>
    Public Sub Urun_adi_yazilip_Enter_ile_satilir()
        Ac()
        f.adet.Text = "Test Simit"
        ' The typed text is a product name, not a number, and Enter sells that product.
        Cagir(f, "adet_KeyDown", f.adet, New KeyEventArgs(Keys.Enter))

        Assert.Equal("Test Simit", Satirlar().Single().ADI)
        Assert.Equal("2.50", f.urunler_toplam.Text)
    End Sub

    ''' <summary>
    ''' The cases are the keys pressed, the expected line quantity and the expected total. "3","*"
    ''' gives 3 × 10 = 30.00. "0.5" without "*" keeps quantity 1 but gives 5.00. "2","*","D" gives 2
    ''' × 10 doubled = 40.00. "*","D" gives 1 × 10 doubled = 20.00.
    ''' </summary>
    <Theory>
    <InlineData(New String() {"3", "*"}, "3", "30.00")>
    <InlineData(New String() {"0.5"}, "1", "5.00")>
    <InlineData(New String() {"2", "*", "D"}, "2", "40.00")>
    <InlineData(New String() {"*", "D"}, "1", "20.00")>
    Public Sub Tus_takimiyla_adet_ve_carpan_girilir(ByVal tuslar() As String, ByVal miktar As String, ByVal toplam As String)
        ' The D (double) key is on the restaurant keypad.
        RESTORANTMI = True
        Ac()
        For Each t As String In tuslar
            ' Each keypad key is found by its caption, and Single requires exactly one key to
            ' carry it.
            Bas("tuslar_Click", f.tuslar.Controls.OfType(Of Button)().Single(Function(b) b.Text = t))
        Next
        Okut(Barkod("A"))

        ' Compared as numbers, so "3" and "3.00" both pass.
        Assert.Equal(CDbl(miktar), CDbl(Satirlar().Single().MIKTAR))
        Assert.Equal(toplam, f.urunler_toplam.Text)
        ' The entry is used up by the line it applied to, so adetbtn is empty again.
        Assert.Equal("", f.adetbtn.Text)
    End Sub

    <Fact>
    Public Sub Okunamayan_adetle_satir_eklenmez()
        ' "1..5" is no count: no line of quantity 0 is added.
        RESTORANTMI = True
        Ac()
        For Each t As String In {"1", ".", ".", "5", "*", "D"}
            Bas("tuslar_Click", f.tuslar.Controls.OfType(Of Button)().Single(Function(b) b.Text = t))
        Next
        Okut(Barkod("A"))

        ' The keys still end with "*" and "D", but the malformed count means the scan adds
        ' nothing.
        Assert.Empty(Satirlar())
    End Sub

    <Fact>
    Public Sub Terazi_etiketinin_agirligi_miktar_tutari_fiyat_olur()
        ' The scale-weight prefix plus five random digits. Substring(2) drops the first two
        ' characters, so with two-character prefixes the price-label code reuses the same digits.
        Dim kod As String = _TERAZITARTIM1_ & New Random().Next(10000, 99999).ToString()
        Dim tutarli As String = _TERAZITUTAR_ & kod.Substring(2)
        Urun("T", "Test Peynir", 20, kod)
        Urun("U", "Test Zeytin", 90, tutarli)
        Ac()
        ' The five digits after the code are read as weight: 01250 gives 1.25, and at 20 the line
        ' is worth 25.00. With the 45.00 label below, the total is 25 + 45 = 70.00.
        Okut(kod & "01250" & "0")
        ' A price label of 45.00 for a product listed at 90.
        Okut(tutarli & "04500" & "0")

        Assert.Equal(1.25, CDbl(Satirlar()(0).MIKTAR))
        Assert.Equal(45.0, CDbl(Satirlar()(1).FIYAT))
        Assert.Equal("70.00", f.urunler_toplam.Text)
    End Sub

    <Fact>
    Public Sub Tartili_urun_terazi_vazgecilince_eklenmez()
        Dim kod As String = _TERAZITARTIM1_ & New Random().Next(10000, 99999).ToString()
        Urun("T", "Test Peynir", 20, kod)
        Ac()
        ' A pending scale quantity that the cancelled scale dialog must clear back to 0.
        f.teraziMiktar = 3
        ' Both answers are registered before the scan: the message is closed and the scale dialog
        ' is cancelled.
        Cevapla(Of OtomatikMesaj)(Sub(m) m.Close())
        Cevapla(Of treazigelen)(Sub(t) t.vazgec.PerformClick())
        Okut(kod)

        Assert.Equal(0.0, f.teraziMiktar)
        Assert.Empty(Satirlar())
    End Sub

    <Fact>
    Public Sub Fiyati_olmayan_urunun_fiyati_sorulur()
        ' Price 0 makes the scan ask for a price. The first ask is answered with 7.5 and the
        ' second is cancelled, so exactly one line of 7.50 remains.
        Urun("S", "Test Tatlı", 0)
        Ac()
        Cevapla(Of fiyatSor)(Sub(s)
                                 s.fiyat.Text = "7.5"
                                 s.okbtn.PerformClick()
                             End Sub)
        Okut(Barkod("S"))
        Cevapla(Of fiyatSor)(Sub(s) s.vazgec.PerformClick())
        Okut(Barkod("S"))

        Assert.Equal("7.50", f.urunler_toplam.Text)
        Assert.Single(Satirlar())
    End Sub

    <Fact>
    Public Sub Fiyat_gor_tusu_fiyati_gosterir_satir_eklemez()
        Ac()
        Dim gosterilen As String = ""
        Cevapla(Of OtomatikMesaj)(Sub(m)
                                      ' The price-check key reports the price in the message
                                      ' instead of adding a line.
                                      gosterilen = m.ek_masaj.ToString
                                      m.Close()
                                  End Sub)
        ' This key is found by its Tag "F", not by its caption.
        Bas("tuslar_Click", f.tuslar.Controls.OfType(Of Button)().Single(Function(b) b.Tag.ToString = "F"))
        Okut(Barkod("A"))

        Assert.Equal("10.00", gosterilen)
        Assert.Empty(Satirlar())
    End Sub

    <Fact>
    Public Sub Musteri_karti_okutulunca_musteri_secilir()
        ' The customer-card prefix plus six random digits. Scanning it selects the account, whose
        ' ID the button keeps in Tag, and adds no line.
        Dim kart As String = _MUSTERIKARTBASLANGIC_ & New Random().Next(100000, 999999).ToString()
        Dim cari As Integer = d.kaydet_Satir_ver("INSERT INTO CARI (TURU, ADI, MUSTERIKARTNO) VALUES (1, 'Test Müşteri', '" & kart & "'); SELECT ID FROM CARI WHERE ID = SCOPE_IDENTITY()")
        Try
            Ac()
            Okut(kart)

            Assert.Equal("Test Müşteri", f.musteri_Sec.Text)
            Assert.Equal(cari.ToString, f.musteri_Sec.Tag.ToString)
            Assert.Empty(Satirlar())
        Finally
            d.kaydet_Satir("DELETE FROM CARI WHERE ID = " & cari)
        End Try
    End Sub

    <Fact>
    Public Sub Adet_promosyonu_hediye_satiri_ekler_toplam_promosyonu_alt_indirim_yapar()
        ' The promotion type is stored as the string-table text of "promasyon_0" or "promasyon_1",
        ' so it is matched by that text. This row has a threshold of 15 and 10 percent.
        Dim promo As Integer = d.kaydet_Satir_ver("INSERT INTO PROMASYON (TIP, TIPDEGER, KACADETE, BARKOD, FIYAT) VALUES ('" & dil_Sec.MsgBox_Mesaj(New Form, "promasyon_0") & "', '15', 0, '', 10); SELECT ID FROM PROMASYON WHERE ID = SCOPE_IDENTITY()")
        ' Every second Çay brings a Simit at 1.00.
        Dim adet As Integer = d.kaydet_Satir_ver("INSERT INTO PROMASYON (TIP, TIPDEGER, KACADETE, BARKOD, FIYAT) VALUES ('" & dil_Sec.MsgBox_Mesaj(New Form, "promasyon_1") & "', '" & Barkod("A") & "', 2, '" & Barkod("B") & "', 1); SELECT ID FROM PROMASYON WHERE ID = SCOPE_IDENTITY()")
        Try
            Ac()
            Okut(Barkod("A"))
            Assert.Equal("0.00", f.urunler_iskonto_toplam.Text)

            ' The second Çay adds the Simit at its promotion price; 21 reaches the threshold of
            ' 15: 10 percent off the total.
            Okut(Barkod("A"))
            ' The "*" in front marks the line the promotion added.
            Assert.Equal({"Test Çay", "Test Çay", "*Test Simit"}, Satirlar().Select(Function(s) s.ADI.ToString).ToArray())
            Assert.Equal(1.0, CDbl(Satirlar()(2).FIYAT))
            Assert.Equal("21.00", f.urunler_toplam.Text)
            ' 10 + 10 + 1 = 21 reaches 15, and 10 percent of 21 is 2.10.
            Assert.Equal("2.10", f.urunler_iskonto_toplam.Text)

            ' On a new ticket, 4 typed on the keypad before a Çay: two Simits of 1 at 1.00 each.
            f.yeni_ekran()
            For Each t As String In {"4", "*"}
                Bas("tuslar_Click", f.tuslar.Controls.OfType(Of Button)().Single(Function(b) b.Text = t))
            Next
            Okut(Barkod("A"))
            ' Four Çay at one gift per two Çay gives 4 / 2 = 2 Simit lines of quantity 1 at 1.00.
            Assert.Equal({"Test Çay 4 10", "*Test Simit 1 1", "*Test Simit 1 1"}, Satirlar().Select(Function(s) s.ADI.ToString & " " & CDbl(s.MIKTAR) & " " & CDbl(s.FIYAT)).ToArray())
        Finally
            d.kaydet_Satir("DELETE FROM PROMASYON WHERE ID IN (" & promo & ", " & adet & ")")
        End Try
    End Sub

    <Fact>
    Public Sub Musteri_limitini_asmiyorsa_secilir_ve_indirimi_uygulanir()
        ' Limit 5 with no discount, so a ticket of 10 cannot go to this account.
        Dim dar As Integer = d.kaydet_Satir_ver("INSERT INTO CARI (TURU, ADI, LIMIT, INDIRIM) VALUES (1, 'Test Dar " & on_ek & "', 5, 0); SELECT ID FROM CARI WHERE ID = SCOPE_IDENTITY()")
        ' Limit 100 and discount 10: 10 percent of the Çay's 10 is 1.00, which leaves 9.00.
        Dim genis As Integer = d.kaydet_Satir_ver("INSERT INTO CARI (TURU, ADI, LIMIT, INDIRIM) VALUES (1, 'Test Geniş " & on_ek & "', 100, 10); SELECT ID FROM CARI WHERE ID = SCOPE_IDENTITY()")
        ' New accounts without movements: their limit and discount hold all the same.
        Try
            Ac()
            Okut(Barkod("A"))
            For Each adi As String In {"Test Dar ", "Test Geniş "}
                Dim secilen As String = adi & on_ek
                ' Each round registers the account search and closes any message that opens, then
                ' presses the customer button.
                Cevapla(Of cariSec)(Sub(c)
                                        c.cari_Adi.Text = secilen
                                        c.sec.PerformClick()
                                    End Sub)
                Cevapla(Of OtomatikMesaj)(Sub(m) m.Close())
                Bas("musteri_Sec_Click", f.musteri_Sec)
                ' A limit of 5 does not take a ticket of 10.
                If adi = "Test Dar " Then Assert.NotEqual(dar.ToString, f.musteri_Sec.Tag.ToString)
            Next

            Assert.Equal("Test Geniş " & on_ek, f.musteri_Sec.Text)
            Assert.Equal(genis.ToString, f.musteri_Sec.Tag.ToString)
            Assert.Equal("1.00", f.urunler_iskonto_toplam.Text)
            Assert.Equal("9.00", f.urunler_kalan_toplam.Text)
        Finally
            d.kaydet_Satir("DELETE FROM CARIHESAP WHERE CARIID IN (" & dar & ", " & genis & ")")
            d.kaydet_Satir("DELETE FROM CARI WHERE ID IN (" & dar & ", " & genis & ")")
        End Try
    End Sub

    <Fact>
    Public Sub Satis_elemani_secilir_ve_satirlara_yazilir()
        ' A staff account (TURU 2, GARSONMU 1) with a unique name for the waiter dialog's button.
        Dim garson As Integer = d.kaydet_Satir_ver("INSERT INTO CARI (TURU, ADI, GARSONMU) VALUES (2, 'Test Garson " & on_ek & "', 1); SELECT ID FROM CARI WHERE ID = SCOPE_IDENTITY()")
        Try
            Ac()
            ' The waiter buttons sit inside the dialog's panels, hence the recursive search.
            Cevapla(Of garsonSecFRM)(Sub(g) Dugmeler(g).Single(Function(b) b.Text = "Test Garson " & on_ek).PerformClick())
            Bas("saticiSec_Click", f.saticiSec)
            Okut(Barkod("A"))

            Assert.Equal("Test Garson " & on_ek, f.saticiSec.Text)
            ' The chosen waiter is stamped on the line sold after the choice.
            Assert.Equal(garson.ToString, Satirlar().Single().PersonelID_Al.ToString)
        Finally
            d.kaydet_Satir("DELETE FROM CARI WHERE ID = " & garson)
        End Try
    End Sub

    <Fact>
    Public Sub Fiyat_listesi_degisince_satirlar_yeni_fiyati_alir()
        ' List 2 prices Çay at 12, while Simit's NULL keeps its 2.5: 12 + 2.5 = 14.50.
        d.kaydet_Satir("UPDATE STOKBARKOD SET FIYAT2 = 12 WHERE BARKOD = '" & Barkod("A") & "'")
        ' A product with no price in that list keeps its price.
        d.kaydet_Satir("UPDATE STOKBARKOD SET FIYAT2 = NULL WHERE BARKOD = '" & Barkod("B") & "'")
        Try
            Ac()
            Okut(Barkod("A"))
            Okut(Barkod("B"))
            ' The price-list button is picked by its Tag "2", the list number.
            Cevapla(Of fiyatSecimiFRM)(Sub(s) Dugmeler(s).Single(Function(b) b.Tag IsNot Nothing AndAlso b.Tag.ToString = "2").PerformClick())
            Bas("fiyatsec_MouseDown", f.fiyatsec)

            Assert.Equal("14.50", f.urunler_toplam.Text)
        Finally
            ' personel_fiyat_ADI is a shared global; it is reset so later tests price from FIYAT1
            ' again.
            personel_fiyat_ADI = "FIYAT1"
        End Try
    End Sub

    <Fact>
    Public Sub Secili_satirlar_ayri_adisyona_bolunur()
        RESTORANTMI = True
        ' USTID 2 matches the MASALOKASYONID set below, so the table belongs to that location.
        Dim masa As Integer = d.kaydet_Satir_ver("INSERT INTO LOKASYON (USTID, ADI, KISISAYISI, TIP) VALUES (2, 'Test Masa', 4, 0); SELECT ID FROM LOKASYON WHERE ID = SCOPE_IDENTITY()")
        Try
            ' The active table is set before Ac, which opens the screen on that table.
            Aktif_masaNo = masa
            Aktif_masaAdi = "Test Masa"
            MASALOKASYONID = 2
            Ac()
            Okut(Barkod("A"))
            Okut(Barkod("B"))
            ' Selects the first line, as a click on its frame does.
            Satirlar()(0).secim_yap()

            Bas("bol_Click", f.bol)

            ' The selected line is the new ticket on screen; the rest stays on the table.
            Assert.Equal("Test Çay", Satirlar().Single().ADI)
            Assert.Equal("10.00", f.urunler_toplam.Text)
            ' The Simit left behind is the only detail on the table's temporary ticket.
            Assert.Equal("'" & Barkod("B") & "'", "'" & d.Degerver("SELECT BARKOD FROM GECICIFISDETAY WHERE FISID IN (SELECT ID FROM GECICIBASLIK WHERE MASAID = " & masa & ")") & "'")
        Finally
            d.kaydet_Satir("DELETE FROM LOKASYON WHERE ID = " & masa)
        End Try
    End Sub

    <Fact>
    Public Sub Mutfaga_yazdirilan_satir_yazicisinin_dosyasina_gider()
        RESTORANTMI = True
        ' A printer name unique to this run. The kitchen slip is written to yizici_Yolu as a file
        ' whose name starts with the name and "~", and the backslashes are turned into slashes for
        ' the Unix path.
        Dim yazici As String = "TESTMUTFAK" & on_ek
        d.kaydet_Satir("UPDATE STOKGRUP SET YAZICI = '" & yazici & "' WHERE ID = " & grupID)
        Aktif_masaNo = 0
        Aktif_masaAdi = "Test Masa"
        Ac()
        Okut(Barkod("A"))

        Bas("mutfaga_Yazdir_Click", f.mutfaga_Yazdir)

        ' The printed line is marked with YAZILDI = 1.
        Assert.Equal("1", Satirlar().Single().YAZILDI.ToString)
        Dim dosyalar = IO.Directory.GetFiles(yizici_Yolu.Replace("\", "/")).Where(Function(x) IO.Path.GetFileName(x).StartsWith(yazici & "~")).ToList()
        Assert.Single(dosyalar)
        ' The slip file is removed, as the test made it.
        IO.File.Delete(dosyalar(0))
    End Sub

    <Fact>
    Public Sub Secili_satirda_artir_azalt_ikram_iade_ve_fiyat_degisir()
        Ac()
        Okut(Barkod("A"))
        Okut(Barkod("B"))
        Dim s As satir = Satirlar()(0)

        s.secim_yap()
        ' Each operation clears the selection, so the line is selected again before every press.
        ' Here the Çay becomes 2 × 10, and 20 + 2.5 = 22.50.
        Bas("artir_Click", f.artir)
        Assert.Equal("22.50", f.urunler_toplam.Text)
        s.secim_yap()
        Bas("eksilt_Click", f.eksilt)
        Assert.Equal("12.50", f.urunler_toplam.Text)
        s.secim_yap()
        Bas("iade_Click", f.iade)
        ' A returned Çay counts −10: −10 + 2.5 = −7.50.
        Assert.Equal("-7.50", f.urunler_toplam.Text)
        s.secim_yap()
        ' A second return puts the Çay back at 12.50 before the price change.
        Bas("iade_Click", f.iade)
        ' The new price goes to every selected line.
        s.secim_yap()
        Satirlar()(1).secim_yap()
        f.adetbtn.Text = "4"
        Bas("fiyatDegis_Click", f.fiyatDegis)
        ' Both selected lines now cost 4: 4 + 4 = 8.00. The entered price is consumed.
        Assert.Equal("8.00", f.urunler_toplam.Text)
        Assert.Equal("", f.adetbtn.Text)
        s.secim_yap()
        Bas("ikram_Click", f.ikram)
        ' The complimentary Çay counts 0, so 0 + 4 = 4.00, and its name is marked.
        Assert.Equal("4.00", f.urunler_toplam.Text)
        Assert.Contains("{İKRAM}", s.ADI.ToString)
        ' After each operation the selection is gone and the product keys are back.
        Assert.Equal(0, CInt(f.urunlerPaneli.Tag))
    End Sub

    <Fact>
    Public Sub Secili_satirlar_sebebiyle_iptal_edilir_ve_iptal_kayitlari_tutariyla_yazilir()
        RESTORANTMI = True
        Dim yazici As String = "TESTMUTFAK" & on_ek
        d.kaydet_Satir("UPDATE STOKGRUP SET YAZICI = '" & yazici & "' WHERE ID = " & grupID)
        Try
            Ac()
            Okut(Barkod("A"))
            Okut(Barkod("B"))
            Okut(Barkod("B"))
            ' The Çay went to the kitchen already.
            Satirlar()(0).YAZILDI = 1
            Satirlar()(0).secim_yap()
            Satirlar()(1).secim_yap()
            Dim sebep As String = Sebep_sorulunca_yazilir()

            ' The selected Çay and first Simit are voided; the second Simit stays.
            Bas("iptal_Click", f.iptalBTN)

            Assert.Equal("Test Simit", Satirlar().Single().ADI)
            Assert.Equal("2.50", f.urunler_toplam.Text)
            ' Ordered by barcode, "065" comes before "066", so the Çay's 10.00 row comes before
            ' the Simit's 2.50 row.
            Dim iptaller As DataTable = d.data_table("SELECT IPTALFISDETAY.BARKOD, IPTALFISDETAY.TUTAR, IPTALBASLIK.IPTALSEBEBI FROM IPTALFISDETAY INNER JOIN IPTALBASLIK ON IPTALBASLIK.ID = IPTALFISDETAY.FISID WHERE IPTALFISDETAY.BARKOD IN ('" & Barkod("A") & "', '" & Barkod("B") & "') ORDER BY IPTALFISDETAY.BARKOD", "T")
            Assert.Equal({"10.00 " & sebep, "2.50 " & sebep}, iptaller.Rows.Cast(Of DataRow)().Select(Function(r) CDbl(r("TUTAR")).ToString("0.00", Globalization.CultureInfo.InvariantCulture) & " " & r("IPTALSEBEBI").ToString).ToArray())
        Finally
            ' The kitchen's cancel slip.
            For Each dosya As String In IO.Directory.GetFiles(yizici_Yolu.Replace("\", "/")).Where(Function(x) IO.Path.GetFileName(x).StartsWith(yazici & "~"))
                IO.File.Delete(dosya)
            Next
        End Try
    End Sub

    <Fact>
    Public Sub Adisyon_sebebiyle_iptal_edilir_ve_ekran_bosalir()
        RESTORANTMI = True
        Ac()
        Okut(Barkod("A"))
        Dim sebep As String = Sebep_sorulunca_yazilir()

        Bas("iptal_adisyon_Click", f.iptal_adisyon)

        Assert.Empty(Satirlar())
        Assert.Equal("0.00", f.urunler_toplam.Text)
        ' The header is found by the run's unique reason; its amount is the whole ticket, 10.00.
        Assert.Equal("10.00", CDbl(d.Degerver("SELECT TUTAR FROM IPTALBASLIK WHERE IPTALSEBEBI = '" & sebep & "'")).ToString("0.00", Globalization.CultureInfo.InvariantCulture))
    End Sub

    <Fact>
    Public Sub Secili_satirlarin_adisyonu_onlarin_toplamiyla_yazilir()
        Ac()
        Okut(Barkod("A"))
        Okut(Barkod("B"))
        Okut(Barkod("B"))
        Satirlar()(0).secim_yap()
        Satirlar()(1).secim_yap()
        ' The printer "adisyon" is a cups-pdf queue (stubs/Yazicilar): the bill lands in ~/PDF.
        Dim pdf As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        ' The files already there, so only the bill written by this press counts as new.
        Dim onceki As String() = If(IO.Directory.Exists(pdf), IO.Directory.GetFiles(pdf), {})

        Bas("adisyon_Yazdir_Click", f.adisyon_Yazdir)

        Dim yazi As String = ""
        ' The check passes only once a new PDF exists and its text holds the ÜRÜNADI header, so a
        ' file still being written is read again on a later try.
        Bekle(Function()
                  Dim yeni As String = If(IO.Directory.Exists(pdf), IO.Directory.GetFiles(pdf).Except(onceki).FirstOrDefault(), Nothing)
                  If yeni Is Nothing Then Return False
                  ' pdftotext with -layout prints the page text to standard output ("-"), which is
                  ' read whole before the process exits.
                  Dim p As Diagnostics.Process = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("pdftotext", "-layout """ & yeni & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                  yazi = p.StandardOutput.ReadToEnd()
                  p.WaitForExit()
                  Return yazi.Contains("ÜRÜNADI")
              End Function)
        ' The total of the two selected lines closes the bill.
        Assert.Contains("12.5", yazi.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Select(Function(s) s.Trim))
    End Sub

    <Fact>
    Public Sub Kisi_sandalye_ve_adisyon_notu_girilir()
        RESTORANTMI = True
        Ac()
        ' adetbtn is the entry the Kisi and chair handlers read: 4 guests, then chair 2.
        f.adetbtn.Text = "4"
        Bas("Kisi_MouseDown", f.KisiBTN)
        f.adetbtn.Text = "2"
        Bas("hangiSandalye_MouseDown", f.hangiSandalyeBTN)
        Okut(Barkod("A"))
        Cevapla(Of belgeNotuFRM)(Sub(b)
                                     b.nottext.Text = "Acısız"
                                     b.sec.PerformClick()
                                 End Sub)
        Bas("not_Ekle_Click", f.notSec)

        Assert.Equal("4", f.KisiBTN.Text)
        Assert.Equal("2", Satirlar().Single().SANDALYE.ToString)
        Assert.Equal("Acısız", f.notText.Text)
    End Sub

    <Fact>
    Public Sub Masa_plandan_secilir_dolu_masaya_geciste_onun_adisyonu_acilir()
        RESTORANTMI = True
        ' X, Y, W and H place this table on the plan, so masalarFrm shows a button for it. The
        ' button's Tag ends with "~" and the table ID.
        Dim masa As Integer = d.kaydet_Satir_ver("INSERT INTO LOKASYON (USTID, ADI, ZEMINRENGI, MOUSERENGI, KISISAYISI, X, Y, W, H, TIP) VALUES (2, 'Test Masa " & on_ek & "', '#228B22', '#32CD32', 4, 450, 10, 100, 100, 0); SELECT ID FROM LOKASYON WHERE ID = SCOPE_IDENTITY()")
        Dim oteki As Integer = d.kaydet_Satir_ver("INSERT INTO LOKASYON (USTID, ADI, KISISAYISI, TIP) VALUES (2, 'Test Masa 2', 4, 0); SELECT ID FROM LOKASYON WHERE ID = SCOPE_IDENTITY()")
        Dim masaSec As Action = Sub()
                                    Cevapla(Of masalarFrm)(Sub(m) Cagir(m, "masa_Click", Dugmeler(m).First(Function(b) b.Tag IsNot Nothing AndAlso b.Tag.ToString.EndsWith("~" & masa)), EventArgs.Empty))
                                    Bas("masaSec_Click", f.masaSec)
                                End Sub
        Try
            Ac()
            masaSec()

            Assert.EndsWith("Test Masa " & on_ek, f.masaSec.Text)
            ' The chosen table's Tag is its ID followed by "~~2", the location.
            Assert.Equal(masa & "~~2", f.masaSec.Tag.ToString)

            ' A Simit is parked on the table; the Çay of another table moves onto it, and OK drops the Çay.
            Okut(Barkod("B"))
            ' Escape parks the ticket on the chosen table.
            Cagir(f, "satisEkrani_KeyDown", f, New KeyEventArgs(Keys.Escape))
            Aktif_masaNo = oteki
            Aktif_masaAdi = "Test Masa 2"
            MASALOKASYONID = 2
            Ac()
            Okut(Barkod("A"))
            ' This answer is registered ahead of the table choice below.
            Cevapla(Of mesajBoxfrm)(Sub(mb) mb.okbtn.PerformClick())
            masaSec()

            Assert.Equal("Test Simit", Satirlar().Single().ADI)
            Assert.EndsWith("Test Masa " & on_ek, f.masaSec.Text)
            Assert.Equal(masa & "~~2", f.masaSec.Tag.ToString)
            ' Parked again, the ticket is the table's.
            Cagir(f, "satisEkrani_KeyDown", f, New KeyEventArgs(Keys.Escape))
            Assert.Equal(Barkod("B"), d.Degerver("SELECT BARKOD FROM GECICIFISDETAY WHERE FISID IN (SELECT ID FROM GECICIBASLIK WHERE MASAID = " & masa & ")"))
        Finally
            ' The table is reopened for use before its tickets and its row are deleted.
            d.masa_kapat_ac(DAL.kapat_ac.kullanima_ac, masa)
            d.kaydet_Satir("DELETE FROM BASLIK WHERE MASAID IN (" & masa & ", " & oteki & ")")
            d.kaydet_Satir("DELETE FROM GECICIBASLIK WHERE MASAID IN (" & masa & ", " & oteki & ")")
            d.kaydet_Satir("DELETE FROM LOKASYON WHERE ID IN (" & masa & ", " & oteki & ")")
        End Try
    End Sub

    <Fact>
    Public Sub Toplam_promosyonu_masadan_acilan_adisyona_yeniden_bakilir_sonraki_masaya_gecmez()
        RESTORANTMI = True
        ' 10 percent off from a total of 15.
        Dim promo As Integer = d.kaydet_Satir_ver("INSERT INTO PROMASYON (TIP, TIPDEGER, KACADETE, BARKOD, FIYAT) VALUES ('" & dil_Sec.MsgBox_Mesaj(New Form, "promasyon_0") & "', '15', 0, '', 10); SELECT ID FROM PROMASYON WHERE ID = SCOPE_IDENTITY()")
        Dim masalar As New List(Of Integer)
        ' Two tables placed side by side on the plan at X 450 and 560.
        For Each x As Integer In {450, 560}
            masalar.Add(d.kaydet_Satir_ver("INSERT INTO LOKASYON (USTID, ADI, ZEMINRENGI, MOUSERENGI, KISISAYISI, X, Y, W, H, TIP) VALUES (2, 'Test Masa " & on_ek & "', '#228B22', '#32CD32', 4, " & x & ", 10, 100, 100, 0); SELECT ID FROM LOKASYON WHERE ID = SCOPE_IDENTITY()"))
        Next
        Dim masada_ac As Action(Of Integer) = Sub(masa)
                                                  Aktif_masaNo = masa
                                                  Aktif_masaAdi = "Test Masa"
                                                  MASALOKASYONID = 2
                                                  Ac()
                                              End Sub
        Try
            ' A Simit (2.50) parked on the second table, two Çay (20.00, 2.00 off) on the first.
            masada_ac(masalar(1))
            Okut(Barkod("B"))
            Cagir(f, "satisEkrani_KeyDown", f, New KeyEventArgs(Keys.Escape))
            masada_ac(masalar(0))
            Okut(Barkod("A"))
            Okut(Barkod("A"))
            ' 2 × 10 = 20 reaches 15, and 10 percent of 20 is 2.00.
            Assert.Equal("2.00", f.urunler_iskonto_toplam.Text)
            Cagir(f, "satisEkrani_KeyDown", f, New KeyEventArgs(Keys.Escape))

            ' Opened again, the first table's ticket has its discount.
            masada_ac(masalar(0))
            Assert.Equal("20.00", f.urunler_toplam.Text)
            Assert.Equal("2.00", f.urunler_iskonto_toplam.Text)
            ' Cleared as after its payment, the second table chosen on the same screen: under the
            ' threshold, no discount.
            f.yeni_ekran()
            Cevapla(Of masalarFrm)(Sub(m) Cagir(m, "masa_Click", Dugmeler(m).First(Function(b) b.Tag IsNot Nothing AndAlso b.Tag.ToString.EndsWith("~" & masalar(1))), EventArgs.Empty))
            Bas("masaSec_Click", f.masaSec)
            ' The second table alone is 2.50, under 15, so no discount carries over from the
            ' previous ticket.
            Assert.Equal("2.50", f.urunler_toplam.Text)
            Assert.Equal("0.00", f.urunler_iskonto_toplam.Text)
        Finally
            d.kaydet_Satir("DELETE FROM PROMASYON WHERE ID = " & promo)
            For Each masa As Integer In masalar
                d.masa_kapat_ac(DAL.kapat_ac.kullanima_ac, masa)
            Next
            d.kaydet_Satir("DELETE FROM BASLIK WHERE MASAID IN (" & String.Join(", ", masalar) & ")")
            d.kaydet_Satir("DELETE FROM GECICIBASLIK WHERE MASAID IN (" & String.Join(", ", masalar) & ")")
            d.kaydet_Satir("DELETE FROM LOKASYON WHERE ID IN (" & String.Join(", ", masalar) & ")")
        End Try
    End Sub

    <Fact>
    Public Sub Masaya_birakilan_adisyon_masadan_musterisinin_indirimiyle_geri_yuklenir()
        RESTORANTMI = True
        Dim masa As Integer = d.kaydet_Satir_ver("INSERT INTO LOKASYON (USTID, ADI, KISISAYISI, TIP) VALUES (2, 'Test Masa', 4, 0); SELECT ID FROM LOKASYON WHERE ID = SCOPE_IDENTITY()")
        Dim cari As Integer = d.kaydet_Satir_ver("INSERT INTO CARI (TURU, ADI, LIMIT, INDIRIM) VALUES (1, 'Test Yüzde " & on_ek & "', 100, 10); SELECT ID FROM CARI WHERE ID = SCOPE_IDENTITY()")
        ' A movement row of zeros for the account.
        d.kaydet_Satir("INSERT INTO CARIHESAP (CARIID, ODEMETIPI, ALACAK, BORC) VALUES (" & cari & ", 1, 0, 0)")
        Try
            Aktif_masaNo = masa
            Aktif_masaAdi = "Test Masa"
            MASALOKASYONID = 2
            Ac()
            Okut(Barkod("A"))
            Okut(Barkod("B"))
            Cevapla(Of cariSec)(Sub(c)
                                    c.cari_Adi.Text = "Test Yüzde " & on_ek
                                    c.sec.PerformClick()
                                End Sub)
            Bas("musteri_Sec_Click", f.musteri_Sec)
            ' 10 percent of 10 + 2.5 = 12.50 is 1.25.
            Assert.Equal("1.25", f.urunler_iskonto_toplam.Text)

            ' Esc parks the ticket on the table and closes the screen.
            Cagir(f, "satisEkrani_KeyDown", f, New KeyEventArgs(Keys.Escape))
            ' Parking on Escape disposes the screen, so Ac must open it again.
            Assert.True(f.IsDisposed)
            ' Exactly one temporary ticket is held for the table.
            Assert.Equal("1", d.Degerver("SELECT COUNT(ID) FROM GECICIBASLIK WHERE MASAID = " & masa))

            Aktif_masaNo = masa
            Aktif_masaAdi = "Test Masa"
            MASALOKASYONID = 2
            Ac()
            Assert.Equal(2, Satirlar().Count)
            Assert.Equal("12.50", f.urunler_toplam.Text)
            Assert.Equal("Test Masa", f.masaSec.Text)
            ' The customer's 10 percent, not the saved amount taken as a percent.
            Assert.Equal("1.25", f.urunler_iskonto_toplam.Text)
        Finally
            ' If the screen was left open by a failed assertion, it is cleared.
            If f IsNot Nothing AndAlso Not f.IsDisposed Then f.yeni_ekran()
            d.kaydet_Satir("DELETE FROM BASLIK WHERE MASAID = " & masa)
            d.kaydet_Satir("DELETE FROM GECICIBASLIK WHERE MASAID = " & masa)
            d.kaydet_Satir("DELETE FROM LOKASYON WHERE ID = " & masa)
            d.kaydet_Satir("DELETE FROM CARIHESAP WHERE CARIID = " & cari)
            d.kaydet_Satir("DELETE FROM CARI WHERE ID = " & cari)
        End Try
    End Sub

    <Fact>
    Public Sub F1_kalan_tutarla_tahsilati_acar()
        Ac()
        Okut(Barkod("A"))
        Okut(Barkod("B"))
        Dim istenen As String = ""
        Cevapla(Of Tahsilat)(Sub(t)
                                 istenen = t.toplam.Text
                                 t.Close()
                             End Sub)

        ' F1 opens the payment dialog with the remaining 10 + 2.5 = 12.50.
        Cagir(f, "satisEkrani_KeyDown", f, New KeyEventArgs(Keys.F1))

        Assert.Equal("12.50", istenen)
    End Sub

    <Fact>
    Public Sub Kayitsiz_kasa_bir_adisyona_en_fazla_uc_satir_alir()
        Ac()
        For i As Integer = 1 To 5
            Okut(Barkod("B"))
        Next

        ' Of five Simit scans, three lines are taken: 3 × 2.50 = 7.50. The constructor's
        ' unregistered _CpuId is what puts the till in this mode.
        Assert.Equal(3, Satirlar().Count)
        Assert.Equal("7.50", f.urunler_toplam.Text)
    End Sub

End Class

''' <summary>
''' The sales screen's tests run alone: WinForms under Mono, the main window they start and its
''' files beside the tests do not take forms being made on several threads at once.
''' </summary>
<CollectionDefinition("satis ekrani", DisableParallelization:=True)>
Public Class SatisEkraniKoleksiyonu
End Class
