' Loads a saved open order for the chosen masa into this sale screen and handles the buttons
' around it: customer and staff choice, the note, voiding lines or the whole order, payment and
' printing. masa_icerigi_bul fills the header fields and rebuilds satir controls in urunlerPaneli,
' tallying quantities per barcode in fis_barkod_sayi, while yeni_ekran disposes those lines,
' releases the masa and resets every shared total and id. urunlerPaneli.Tag is set to 0 whenever
' selections are cleared, and payment and printing use the whole remainder when it is 0 or the
' selected lines' sum otherwise. Flipping urunlerPaneli.TabStop raises TabStopChanged, which runs
' secim_Varmi. The gosterge methods send 40-character text to SendSerialData when portlar holds
' COM6, else to musteriekrani when more than one screen exists.
Option Strict Off
Imports System.Data.SqlClient
Imports System.Management
Imports System.IO.Ports

Partial Public Class satisEkrani
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the GECICIBASLIK header for masa_Id into the screen fields, then loads that header's
    ''' GECICIFISDETAY rows as satir controls. When no header row exists, the screen is left
    ''' unchanged and the method returns early. If several header rows match, the fields keep the
    ''' values of the last row read.
    ''' </summary>
    Private Sub masa_icerigi_bul(ByVal masa_Id As Integer)
        ' Any failing step is skipped, and the error is written to the log once at the end through
        ' Err.Number.
        On Error Resume Next

        Dim _barkod As String
        Dim ck As cariBilgileri
        Dim _Dal As New DAL
        Dim masa_ve_lokasyon() As String = Split(masaSec.Tag, "~~")
        Dim _adet As Double = 0.0
        _barkod = ""
        ck = New cariBilgileri
        Dim _dr As SqlDataReader
        ' CARI is joined twice: CARI_1 supplies the customer name and plain CARI supplies the
        ' staff name. Both joins are LEFT, so a header is still returned when either id has no
        ' CARI row.
        Dim sqlKomut As String = "SELECT GECICIBASLIK.ID,GECICIBASLIK.LOKASYONID," & _
                   "GECICIBASLIK.MASALOKASYONID,GECICIBASLIK.MASAID,GECICIBASLIK.TARIH," & _
                   " GECICIBASLIK.CARIID,GECICIBASLIK.INDIRIMTUTAR,GECICIBASLIK.PERSONELID," & _
                   "GECICIBASLIK.NOTU,GECICIBASLIK.ANAFISID, CARI_1.ADI AS CARIADI, CARI.ADI AS PERSONELADI,GECICIBASLIK.ODENEN,GECICIBASLIK.KISI" & _
                   " FROM  GECICIBASLIK LEFT OUTER JOIN CARI AS CARI_1 ON GECICIBASLIK.CARIID = CARI_1.ID " & _
                   "LEFT OUTER JOIN CARI ON dbo.GECICIBASLIK.PERSONELID = dbo.CARI.ID " & _
                   " WHERE (GECICIBASLIK.MASAID = " & masa_Id & ")"
        _dr = _Dal.data_redaer(sqlKomut)
        If _dr.HasRows Then
            While _dr.Read
                _ID = _dr("ID").ToString()

                _Tarih = _dr("TARIH").ToString

                notText.Text = _dr("NOTU").ToString
                musteri_Sec.Text = _dr("CARIADI").ToString
                musteri_Sec.Tag = _dr("CARIID").ToString
                saticiSec.Text = _dr("PERSONELADI").ToString
                saticiSec.Tag = _dr("PERSONELID").ToString
                D_urunler_odenen_toplam = CDbl(_dr("ODENEN").ToString)
                _ANA_FIS_ID = _dr("ANAFISID").ToString()
                KisiBTN.Text = _dr("KISI").ToString
            End While
        Else
            ck.ID = _PESINSATISCARIKODU_
            _dr.Close()
            Exit Sub
        End If
        _dr.Close()

        ck.ID = musteri_Sec.Tag
        ' The saved INDIRIMTUTAR is an amount; the screen's bottom discount is the customer's
        ' percent, as when the customer is chosen (musteri_Sec_Click).
        _altIndirimler = cari_INDIRIM
        ' With Option Strict Off, _ID is tested as a Boolean, so a zero id skips loading the
        ' lines.
        If _ID Then

            ' ORDER BY SANDALYE adds the lines to the panel grouped by SANDALYE.
            sqlKomut = "SELECT STOKID, BARKOD, CARPAN, ADI, YON, MIKTAR, FIYAT, TUTAR, KDV, INDIRIM,PUAN, DURUM," & _
                       " DEPARTMANID, YAZICI, YAZILDI, ASILFIYAT, EKFIYATTOPLAMI, URUNEK,PERSONELID,SECILEN,SANDALYE,ODENDI FROM GECICIFISDETAY " & _
                       " WHERE FISID =" & _ID & " ORDER BY SANDALYE"


            _dr = _Dal.data_redaer(sqlKomut)
            If _dr.HasRows Then

                While _dr.Read
                    Dim urn As New satir
                    _barkod = _dr("BARKOD").ToString().Trim
                    urn.STOKID = _dr("STOKID").ToString()
                    urn.BARKOD = _barkod
                    _adet = CDbl(_dr("MIKTAR").ToString)
                    ' Keeps a running quantity per barcode. For example, two rows with the same
                    ' barcode and MIKTAR 2 and 3 leave 5 under that key. Remove followed by Add
                    ' replaces the stored value. The dictionary is only cleared in yeni_ekran, so
                    ' counts from an earlier load are added to.
                    If fis_barkod_sayi.ContainsKey(_barkod) Then
                        _adet = _adet + CDbl(fis_barkod_sayi.Item(_barkod).ToString)
                        fis_barkod_sayi.Remove(_barkod)
                        fis_barkod_sayi.Add(_barkod, _adet)
                    Else
                        fis_barkod_sayi.Add(_barkod, _adet)
                    End If


                    urn.CARPAN = _dr("CARPAN").ToString()
                    urn.ADI = _dr("ADI").ToString()
                    urn.YON = _dr("YON").ToString()
                    urn.MIKTAR = _dr("MIKTAR").ToString()
                    urn.FIYAT = _dr("FIYAT").ToString()
                    urn.KDV = _dr("KDV").ToString()
                    urn.INDIRIM = _dr("INDIRIM").ToString()
                    urn.PUAN = _dr("PUAN").ToString()
                    urn.DURUM = _dr("DURUM").ToString()
                    urn.DEPARTMANID = _dr("DEPARTMANID").ToString()
                    urn.YAZICI = _dr("YAZICI").ToString()
                    urn.YAZILDI = _dr("YAZILDI").ToString()
                    urn.ASILFIYAT = _dr("ASILFIYAT").ToString()
                    urn.ODENDI = _dr("ODENDI").ToString()
                    urunlerPaneli.Controls.Add(urn)
                    urn.EKADI = _dr("URUNEK").ToString
                    urn.PersonelID_Al = _dr("PERSONELID").ToString
                    urn.SECIMBARKODU = _dr("SECILEN").ToString

                    urn.SANDALYE = _dr("SANDALYE")

                    ' Loaded lines get a MouseDown handler that only returns the focus to adet.
                    AddHandler urn.MouseDown, AddressOf urun_MouseDown


                End While

            End If
            _dr.Close()
            ' The totals, and the total promotions they reach, as after a change to the lines.
            promasyon_bak(0, 0)
        End If

        adet.Focus()
        ' Collects the error swallowed by On Error Resume Next, logs it with the method name, then
        ' clears it so the next handler starts clean.
        If Err.Number Then
            Dim mh As New Errorr
            mh.WriteLog(Me.Name & "_masa_icerigi_bul" & Err.Description, "")
        End If
        Err.Clear()
    End Sub

    ''' <summary>
    ''' Runs on MouseDown. A customer is accepted only when cariSec closes with OK and returns a
    ''' numeric cID above zero.
    ''' </summary>
    Private Sub musteri_Sec_Click(ByVal sender As Object, ByVal e As EventArgs) Handles musteri_Sec.MouseDown
        On Error Resume Next

        Using cs As New cariSec
            If cs.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If IsNumeric(cs.cID) Then
                    If cs.cID > 0 Then
                        ' Refuses the choice when the current total exceeds the remaining credit.
                        ' For example, with a limit of 1000 and a balance of 800, 200 is left, so
                        ' a total of 250 shows the message and leaves the customer unchanged.
                        If D_urunler_toplam > cari_LIMIT - cari_BAKIYE Then
                            ' Uses the default OtomatikMesaj instance, which the Using block
                            ' disposes after the message is shown.
                            Using omsg As OtomatikMesaj = OtomatikMesaj
                                OtomatikMesaj.ekran_mesaji = "risklimitiasildicarisec"
                                OtomatikMesaj.ek_masaj = cs.cari_Adi.Text
                                OtomatikMesaj.ShowDialog()
                            End Using

                            Exit Sub
                        End If
                        musteri_Sec.Text = cs.cari_Adi.Text
                        musteri_Sec.Tag = cs.cID
                        ' Takes the customer's discount percent before alt_toplam_Al recomputes
                        ' the totals, so the new discount is in the figures that
                        ' gosterge_carisecimi then shows.
                        _altIndirimler = cari_INDIRIM
                        alt_toplam_Al()
                        gosterge_carisecimi()

                    End If
                End If
            End If
        End Using
        adet.Focus()
        If Err.Number Then
            Dim mh As New Errorr
            mh.WriteLog(Me.Name & "_musteri_cec" & Err.Description, "")
        End If
        Err.Clear()
    End Sub

    Private Sub not_Ekle_Click(ByVal sender As Object, ByVal e As EventArgs) Handles notSec.MouseDown
        ' The dialog opens with the note currently shown in notText.
        Using bNotu As New belgeNotuFRM
            bNotu.nottext.Text = notText.Text
            bNotu.ShowDialog()
        End Using
        adet.Focus()
    End Sub
    Private Sub urunlerPaneli_TabStopChanged(ByVal sender As Object, ByVal e As EventArgs) Handles urunlerPaneli.TabStopChanged
        ' secimiKaldir, secimiKaldir_odeme and yeni_ekran flip TabStop so that this handler
        ' re-checks the selection state.
        secim_Varmi()
    End Sub

    Private Sub iptal_Click(ByVal sender As Object, ByVal e As EventArgs) Handles iptalBTN.MouseDown
        ' The cancellation reason dialog is shown only in restaurant mode. Otherwise islem runs
        ' with whatever _iptal_sebebi already holds.
        If RESTORANTMI Then
            Using iptalsebebiFRM
                iptalsebebiFRM.ShowDialog()
            End Using
        End If

        islem("İptal")
        ' The reason went on every line voided in this pass.
        _iptal_sebebi = ""
    End Sub

    Private Sub saticiSec_Click(ByVal sender As Object, ByVal e As EventArgs) Handles saticiSec.MouseDown
        ' saticiSec takes gs.cri and gs.cID however the dialog was closed.
        Using gs As New garsonSecFRM
            gs.ShowDialog()
            saticiSec.Text = gs.cri
            saticiSec.Tag = gs.cID
        End Using

        adet.Focus()
    End Sub

    Private Sub odemeYap_Click(ByVal sender As Object, ByVal e As EventArgs) Handles odemeYap.MouseDown
        On Error Resume Next
        ' With no lines on screen there is nothing to collect, so neither the save nor the payment
        ' dialog runs.
        If urunlerPaneli.Controls.Count = 0 Then
            Exit Sub
        End If

        Dim masa_ve_lokasyon() As String
        Using tahsil As New Tahsilat
            ' A Tag of 0 means no selection, so the whole remaining total is collected. Otherwise
            ' only the sum of the selected lines is collected.
            If CDbl(urunlerPaneli.Tag.ToString) = 0 Then
                tahsil.toplam.Text = _yuvarla(D_urunler_kalan_toplam.ToString)
            Else
                tahsil.toplam.Text = _yuvarla(secilenlerin_toplami().ToString)
            End If
            tahsil.tahsilText.Text = tahsil.toplam.Text
            tahsil.toplam.Tag = tahsil.toplam.Text
            ' Appending "~~~~" keeps the split at least two elements long. An empty Tag gives "",
            ' "", "", and "5~~2" gives "5", "2", "", "".
            masa_ve_lokasyon = Split(masaSec.Tag & "~~~~", "~~")
            ' The order is saved before Tahsilat opens. A result of "E" shows an error and leaves
            ' without opening the payment dialog.
            If Gecici_Kaydet(masa_ve_lokasyon(0).ToString, masa_ve_lokasyon(1).ToString) = "E" Then
                Using omsg As OtomatikMesaj = OtomatikMesaj
                    OtomatikMesaj.ekran_mesaji = "hataolustu"
                    OtomatikMesaj.ShowDialog()
                    Exit Sub
                End Using
            End If
            ' Puts the subtotal on the customer display before the payment dialog takes over.
            gosterge_aratoplam()
            tahsil.ShowDialog()
        End Using

        adet.Focus()
        If Err.Number Then
            Dim mh As New Errorr
            mh.WriteLog(Me.Name & "_odemyap" & Err.Description, "")
        End If
        Err.Clear()
    End Sub

    ''' <summary>
    ''' Builds two 20-character halves: a 12-character left-aligned label and an 8-character
    ''' right-aligned amount. For example, "Cash" and "150.00" give "Cash" padded to 12, then "
    ''' 150.00". The second half uses kalan.Text and kalanDeger. Mid cuts longer values. Only the
    ''' serial output ends with vbCrLf.
    ''' </summary>
    Public Sub gosterge_tahsilat(ByVal islem_turu As String, ByVal islem_tutari As String, ByVal kalanDeger As String)
        Dim da As String = ""
        If portlar.Contains("COM6") Then
            da = Mid(islem_turu, 1, 12).PadRight(12, " "c) & Mid(islem_tutari, 1, 8).PadLeft(8, " "c)
            da = da & Mid(kalan.Text, 1, 12).PadRight(12, " "c) & Mid(kalanDeger, 1, 8).PadLeft(8, " "c) & vbCrLf
            SendSerialData(da)
        Else
            If Screen.AllScreens.Count > 1 Then
                da = Mid(islem_turu, 1, 12).PadRight(12, " "c) & Mid(islem_tutari, 1, 8).PadLeft(8, " "c)
                da = da & Mid(kalan.Text, 1, 12).PadRight(12, " "c) & Mid(kalanDeger, 1, 8).PadLeft(8, " "c)
                musteriekrani.bilgi_al(da)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows the customer name in 20 characters beside DOGUMTARIHI if set, else EVLILIKTARIHI, else
    ''' the welcome message. The serial path sends nothing for an empty name, while the
    ''' second-screen path still sends.
    ''' </summary>
    Public Sub gosterge_carisecimi()
        If portlar.Contains("COM6") Then
            If musteri_Sec.Text.Trim <> "" Then
                If DOGUMTARIHI <> "" Then
                    SendSerialData(Mid(musteri_Sec.Text.Trim, 1, 20).PadRight(20, " "c) & Mid(DOGUMTARIHI, 1, 20).PadRight(20, " "c) & vbCrLf)
                ElseIf EVLILIKTARIHI <> "" Then
                    SendSerialData(Mid(musteri_Sec.Text.Trim, 1, 20).PadRight(20, " "c) & Mid(EVLILIKTARIHI, 1, 20).PadRight(20, " "c) & vbCrLf)
                Else
                    SendSerialData(Mid(musteri_Sec.Text.Trim, 1, 20).PadRight(20, " "c) & Mid(_KARSILAMAMESAJI_, 1, 20).PadRight(20, " "c) & vbCrLf)
                End If
            End If
        Else
            If Screen.AllScreens.Count > 1 Then
                If DOGUMTARIHI <> "" Then
                    musteriekrani.bilgi_al(Mid(musteri_Sec.Text.Trim, 1, 20).PadRight(20, " "c) & Mid(DOGUMTARIHI, 1, 20).PadRight(20, " "c))

                ElseIf EVLILIKTARIHI <> "" Then
                    musteriekrani.bilgi_al(Mid(musteri_Sec.Text.Trim, 1, 20).PadRight(20, " "c) & Mid(EVLILIKTARIHI, 1, 20).PadRight(20, " "c))
                Else
                    musteriekrani.bilgi_al(Mid(musteri_Sec.Text.Trim, 1, 20).PadRight(20, " "c) & Mid(_KARSILAMAMESAJI_, 1, 20).PadRight(20, " "c))
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows the customer name, or the kalan label when no customer is set, beside the remaining
    ''' total right-aligned in 20 characters. PadLeft and the unlimited kalan.Text do not shorten
    ''' longer values.
    ''' </summary>
    Public Sub gosterge_aratoplam()
        If portlar.Contains("COM6") Then
            If musteri_Sec.Text.Trim <> "" Then
                SendSerialData(Mid(musteri_Sec.Text.Trim, 1, 20).PadRight(20, " "c) & urunler_kalan_toplam.Text.PadLeft(20, " "c) & vbCrLf)
            Else
                SendSerialData(kalan.Text.PadRight(20, " "c) & urunler_kalan_toplam.Text.PadLeft(20, " "c) & vbCrLf)
            End If
        Else
            If Screen.AllScreens.Count > 1 Then
                If musteri_Sec.Text.Trim <> "" Then
                    musteriekrani.bilgi_al(Mid(musteri_Sec.Text.Trim, 1, 20).PadRight(20, " "c) & urunler_kalan_toplam.Text.PadLeft(20, " "c))
                Else
                    musteriekrani.bilgi_al(kalan.Text.PadRight(20, " "c) & urunler_kalan_toplam.Text.PadLeft(20, " "c))
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Shows _AD_ beside ONEMLIGUN when one is set, else beside the welcome message. Neither _AD_
    ''' nor the welcome message is cut to 20 characters.
    ''' </summary>
    Public Sub gosterg_hosgeldiniz()
        If portlar.Contains("COM6") Then
            If ONEMLIGUN <> "" Then
                SendSerialData(_AD_.ToString().PadRight(20, " "c) & Mid(ONEMLIGUN, 1, 20).PadRight(20, " "c) & vbCrLf)
            Else
                SendSerialData(_AD_.ToString().PadRight(20, " "c) & _KARSILAMAMESAJI_.ToString.PadRight(20, " "c) & vbCrLf)
            End If
        Else
            If Screen.AllScreens.Count > 1 Then
                If ONEMLIGUN <> "" Then
                    musteriekrani.bilgi_al(_AD_.ToString().PadRight(20, " "c) & Mid(ONEMLIGUN, 1, 20).PadRight(20, " "c))
                Else
                    musteriekrani.bilgi_al(_AD_.ToString().PadRight(20, " "c) & _KARSILAMAMESAJI_.ToString.PadRight(20, " "c))
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clears the selection on every line, sets Tag to 0, and flips TabStop so that secim_Varmi
    ''' runs once after the loop.
    ''' </summary>
    Public Sub secimiKaldir()

        For k As Integer = urunlerPaneli.Controls.Count - 1 To 0 Step -1

            Dim se As satir
            se = TryCast(urunlerPaneli.Controls(k), satir)
            se.secim = False
            se.secim_kaldir()
            urunlerPaneli.Tag = 0

        Next
        urunlerPaneli.TabStop = Not urunlerPaneli.TabStop
        adet.Focus()
    End Sub
    Public Sub secimiKaldir_odeme(ByVal odeme_yapildimi As Boolean)

        For k As Integer = urunlerPaneli.Controls.Count - 1 To 0 Step -1

            Dim se As satir
            se = TryCast(urunlerPaneli.Controls(k), satir)
            ' Lines that are still selected when a payment was made are marked ODENDI = 1 before
            ' their selection is reset. Reversing these two steps would mark nothing.
            If odeme_yapildimi = True Then
                If se.secim Then
                    se.ODENDI = 1
                End If

            End If
            se.secim = False
            se.secim_kaldir()
            urunlerPaneli.Tag = 0

        Next
        urunlerPaneli.TabStop = Not urunlerPaneli.TabStop
        adet.Focus()
    End Sub
    Public Sub yeni_ekran()

        Dim d As New DAL
        ' Walks from the last index down, because disposing a control removes it from Controls and
        ' shifts the indices after it.
        For k As Integer = urunlerPaneli.Controls.Count - 1 To 0 Step -1

            Dim r As satir
            r = TryCast(urunlerPaneli.Controls(k), satir)
            r.Dispose()
        Next
        ' Frees the current masa in the database, using the id before the first "~~" of
        ' masaSec.Tag.
        If masaSec.Tag.ToString.Trim <> "" Then
            Dim masa_lokasyon() As String
            masa_lokasyon = Split(masaSec.Tag, "~~")
            d.masa_kapat_ac(DAL.kapat_ac.kullanima_ac, masa_lokasyon(0).ToString)
        End If

        urunlerPaneli.Tag = 0
        urunlerPaneli.TabStop = Not urunlerPaneli.TabStop
        Aktif_masaAdi = ""
        Aktif_masaNo = 0
        MASALOKASYONID = 0
        masaSec.Text = Aktif_masaAdi.ToString
        masaSec.Tag = Aktif_masaNo.ToString & "~~" & CStr(MASALOKASYONID)
        Aktif_masaAdi = ""
        Aktif_masaNo = 0
        MASALOKASYONID = 0
        musteri_Sec.Text = ""
        musteri_Sec.Tag = ""
        saticiSec.Text = ""
        saticiSec.Text = ""
        ' The empty customer Tag set above is replaced by the cash-sale customer code, so a new
        ' order starts on that account.
        musteri_Sec.Tag = _PESINSATISCARIKODU_
        urunler_toplam.Text = "0.00"
        urunler_iskonto_toplam.Text = "0.00"
        urunler_odenen_toplam.Text = "0.00"
        urunler_kalan_toplam.Text = "0.00"
        _ID = 0
        _ANA_FIS_ID = 0
        _Tarih = CStr(Date.Now)
        _urunIndirimleri = 0
        _altIndirimler = 0
        _GeciciIndirim = 0
        _altPromasyon_Indirimi = 0

        _okunan_barkod = ""
        AdetText = ""
        _iptal_sebebi = ""
        D_urunler_toplam = 0.0
        D_urunler_iskonto_toplam = 0.0
        D_urunler_odenen_toplam = 0.0
        D_urunler_kalan_toplam = 0.0
        KisiBTN.Text = ""
        notText.Text = ""
        hangiSandalyeBTN.Text = ""
        ' Emptying the per-barcode counts lets the next masa_icerigi_bul count from zero.
        fis_barkod_sayi.Clear()
        satiradeti.Text = ""
        ' After the reset, the welcome text is sent to the display and the staff permissions are
        ' applied again.
        gosterg_hosgeldiniz()
        giris_kontrol()


        adet.Focus()
    End Sub
    Public Sub giris_kontrol()
        ' personel_Bul runs first, and the permission flags then enable or disable the
        ' price-change and cancellation buttons.
        personel_Bul()
        fiyatDegis.Enabled = FIYATDEGISTIRME
        fiyatsec.Enabled = FIYATDEGISTIRME
        iptal_adisyon.Enabled = IPTAL_
        iptalBTN.Enabled = SATIRIPTAL
    End Sub
    Public Sub sonurun(ByVal islem_ne As String)


        ' Only the last line added receives islem_ne, because the loop exits after its first pass.
        ' With an empty panel, index is -1 and nothing runs.
        Dim index As Integer = urunlerPaneli.Controls.Count - 1
        While index >= 0
            Dim k As satir = TryCast(urunlerPaneli.Controls(index), satir)

            k.Islem(islem_ne, 0.0)
            toplam_al()
            Exit While
        End While


        adet.Focus()
    End Sub
    Public Sub adisyonu_yaz(Optional ByVal tplm As Double = 0.0)
        ' A Tag of 0 prints the whole order. Otherwise only the selected lines are printed, and
        ' the given total, rounded with _yuvarla, is passed to dosya.toplam.
        If urunlerPaneli.Tag = 0 Then
            islem("adisyon")
            Dim ydz As New dosya
            ydz.yaz_adisyon("adisyon")
        Else
            islem("adisyonsecilen")
            Dim ydz As New dosya
            ydz.toplam = _yuvarla(tplm)
            ydz.yaz_adisyon("adisyonsecilen")
        End If
    End Sub
    ''' <summary>The sum of TOPLAM over the selected lines.</summary>
    Private Function secilenlerin_toplami() As Decimal
        Dim toplam As Decimal = 0
        For Each se As satir In urunlerPaneli.Controls
            If se.secim Then toplam = toplam + CDbl(se.TOPLAM)
        Next
        Return toplam
    End Function
    Private Sub adisyon_Yazdir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles adisyon_Yazdir.MouseDown
        ' The selected lines' total is used only when lines are selected.
        adisyonu_yaz(secilenlerin_toplami())

        adet.Focus()
    End Sub
    Private Sub mutfaga_Yazdir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mutfaga_Yazdir.MouseDown

        ' Kitchen printing needs a masa chosen. An empty masaSec.Text shows the message instead.
        If masaSec.Text <> "" Then
            islem("mutfak")
        Else
            Using OtomatikMesaj
                OtomatikMesaj.ekran_mesaji = "masasecilmedi"
                OtomatikMesaj.ShowDialog()
            End Using
        End If
    End Sub
    Private Sub iptal_adisyon_Click(ByVal sender As Object, ByVal e As EventArgs) Handles iptal_adisyon.MouseDown
        On Error Resume Next

        ' The same "~~~~" padding keeps two elements for IPTAL_Kaydet when masaSec.Tag is empty.
        Dim masa_ve_lokasyon() As String = Split(masaSec.Tag & "~~~~", "~~")

        Dim iptal_bul As Boolean = False
        ' Looks for any line already printed (YAZILDI = 1). That decides whether the kitchen must
        ' be told about the void.
        For Each ctrl As Control In urunlerPaneli.Controls
            Dim k As New satir
            k = CType(ctrl, satir)
            If TypeOf ctrl Is satir Then


                If k.YAZILDI = 1 Then
                    iptal_bul = True
                    Exit For
                End If

            End If
        Next
        ' An order with a payment on it is not voided. With no printed line, the reason is asked
        ' for and the void is saved. When a line was printed, islem("mutfak_Iptal") notifies the
        ' kitchen before the void is saved.
        If D_urunler_odenen_toplam > 0 Then
            Using omsg As OtomatikMesaj = OtomatikMesaj
                OtomatikMesaj.ekran_mesaji = "odenemevariptalyok"
                OtomatikMesaj.ShowDialog()
            End Using
        ElseIf iptal_bul = False Then
            Using iptal As iptalsebebiFRM = iptalsebebiFRM
                iptalsebebiFRM.ShowDialog()
            End Using

            IPTAL_Kaydet(masa_ve_lokasyon(0).ToString, masa_ve_lokasyon(1).ToString)
        Else
            islem("mutfak_Iptal")
            IPTAL_Kaydet(masa_ve_lokasyon(0).ToString, masa_ve_lokasyon(1).ToString)
        End If
        If Err.Number Then
            Dim mh As New Errorr
            mh.WriteLog(Me.Name & "_iptal_adisyon" & Err.Description, "")
        End If

        adet.Focus()


        Err.Clear()

    End Sub

    ''' <summary>
    ''' A press on a line loaded from the table. Selection is done by the line itself on Click,
    ''' so this only hands the focus back to adet for the scanner.
    ''' </summary>
    Private Sub urun_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Returns the focus to adet so the next scan reaches the quantity box.
        adet.Focus()
    End Sub
End Class
