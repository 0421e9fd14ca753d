' Runs a point-of-sale sales screen: line items live as satir controls in urunlerPaneli, and
' alt_toplam_Al turns the shared totals into discount, paid and remaining figures. islem sends
' each button's action to the selected lines, prints through a dosya writer and recomputes totals
' after each change. The chosen table is kept in masaSec.Tag as "tableNo~~locationId", copied from
' the global Aktif_masa values, which are cleared right after each use. Leaving the form saves the
' open ticket through Gecici_Kaydet as one transaction of hashtables, then frees tables and
' closes. Most errors are trapped with On Error Resume Next and written to the log.
Partial Public Class satisEkrani
    Inherits System.Windows.Forms.Form

    Friend WithEvents odemePanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents cikis As System.Windows.Forms.Button
    Friend WithEvents odemeYap As System.Windows.Forms.Button
    Friend WithEvents urunler_kalan_toplam As System.Windows.Forms.Label
    Friend WithEvents urunler_odenen_toplam As System.Windows.Forms.Label
    Friend WithEvents sag_alt_panel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents notText As System.Windows.Forms.Label
    Friend WithEvents adet As System.Windows.Forms.TextBox
    Friend WithEvents saticiSec As System.Windows.Forms.Button
    Friend WithEvents musteri_Sec As System.Windows.Forms.Button
    Friend WithEvents sagPanelUst As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents urunler_iskonto_toplam As System.Windows.Forms.Label
    Friend WithEvents masaSec As System.Windows.Forms.Button
    Friend WithEvents cariKisi As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents KisiBTN As System.Windows.Forms.Button
    Friend WithEvents urunler_toplam As System.Windows.Forms.Label
    Friend WithEvents satiradeti As System.Windows.Forms.Label
    ''' <summary>
    ''' Holds only satir controls. Gecici_Kaydet and islem DirectCast every child to satir, so any
    ''' other control type added here would fail those loops.
    ''' </summary>
    Friend WithEvents urunlerPaneli As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents adetbtn As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' Started once in satisEkrani_Load with RunWorkerAsync.
    ''' </summary>
    Friend WithEvents WF As System.ComponentModel.BackgroundWorker

    ''' <summary>
    ''' Computes the sub-total discount from the percentage fields, then the overall discount and
    ''' remaining amount. With D_urunler_toplam 200, _altIndirimler 10 and _altPromasyon_Indirimi 5,
    ''' the first step gives 20, the promotion adds (200-20)/100*5 = 9, and the result is 29. With
    ''' only the promotion set, the result is 200/100*5 = 10.
    ''' </summary>
    Public Sub alt_toplam_Al()
        ' Any failure skips to the next line instead of stopping, so labels may keep old values.
        ' The error is logged at the end.
        On Error Resume Next

        satiradeti.Text = urunlerPaneli.Controls.Count
        Hesaplanan_altIndirimler = 0

        If _altIndirimler > 0 Then
            Hesaplanan_altIndirimler = D_urunler_toplam / 100 * _altIndirimler

            If (_altPromasyon_Indirimi > 0) Then
                Hesaplanan_altIndirimler = Hesaplanan_altIndirimler + (((D_urunler_toplam - Hesaplanan_altIndirimler) / 100) * _altPromasyon_Indirimi)
            End If
        Else
            If _altPromasyon_Indirimi > 0 Then
                Hesaplanan_altIndirimler = Hesaplanan_altIndirimler + (((D_urunler_toplam - Hesaplanan_altIndirimler) / 100) * _altPromasyon_Indirimi)
            Else
                Hesaplanan_altIndirimler = 0
            End If
        End If

        ' The overall discount adds the per-item discounts and the temporary discount on top of
        ' the computed sub-total discount.
        D_urunler_iskonto_toplam = _yuvarla(Hesaplanan_altIndirimler + _urunIndirimleri + _GeciciIndirim)
        ' The amount already paid is subtracted as well, so the remaining figure is what is still
        ' owed.
        D_urunler_kalan_toplam = _yuvarla(D_urunler_toplam - D_urunler_iskonto_toplam - D_urunler_odenen_toplam)

        urunler_toplam.Text = _yuvarla(D_urunler_toplam.ToString)
        urunler_odenen_toplam.Text = _yuvarla(D_urunler_odenen_toplam.ToString)
        urunler_iskonto_toplam.Text = _yuvarla(D_urunler_iskonto_toplam.ToString)
        urunler_kalan_toplam.Text = _yuvarla(D_urunler_kalan_toplam.ToString)
        urunler_kalan_toplam.Tag = (D_urunler_toplam - D_urunler_iskonto_toplam).ToString ''masanın toplam tutarıni indirimle Tag a yazıyoruz böylelikle paraüstü hesaplamalarda kullanıyoruz. 
        ' Logs the error once and then clears it, so the next caller's Err check starts from zero.
        If Err.Number <> 0 Then Dim hata As New Errorr : hata.WriteLog(Me.Name & "_alttoplam_al" & Err.Description, "")
        Err.Clear()
    End Sub
    ''' <summary>
    ''' Wired to MouseDown, not Click, so it fires as soon as the button is pressed.
    ''' </summary>
    Private Sub temizle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles temizle.MouseDown
        adetbtn.Text = ""
        adet.Text = ""
        adet.Focus()
    End Sub

    ''' <summary>
    ''' Lays out the right panel by selection state. A panel Tag of 0 gives sag_Panel_duzenle(1, 0);
    ''' any other value gives (0, 1).
    ''' </summary>
    Private Sub secim_Varmi()

        If urunlerPaneli.Tag = 0 Then
            sag_Panel_duzenle(1, 0)
        Else
            sag_Panel_duzenle(0, 1)
        End If
    End Sub
    ''' <summary>
    ''' Returns True when at least one item in the given ListView is checked.
    ''' </summary>
    Private Function satilanCheckVarmi(ByVal listViewX As ListView) As Boolean
        Dim checkControl As Boolean = False
        Dim countt As Integer
        countt = listViewX.CheckedItems.Count
        If countt > 0 Then
            checkControl = True
        End If
        Return checkControl
    End Function
    Private Sub satisEkrani_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()

        ' On the waiter screen, closing the sale leads straight back to the sifre dialog, shown
        ' modally.
        If GARSONEKRANI = True Then
            sifre.ShowDialog()
        End If

    End Sub
    ''' <summary>
    ''' Clears the split-bill list and resets the display before trying to save and close. If the
    ''' save is refused, the form stays open but those two resets have already run.
    ''' </summary>
    Private Sub cikis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cikis.MouseDown

        bolunenler.Clear()
        gosterg_hosgeldiniz()
        cikis_frm()
    End Sub
    ''' <summary>
    ''' Either discards the empty ticket or saves the ticket for its table, then frees tables and
    ''' closes. A missing table or a failed save shows a message and returns early, so the form
    ''' stays open.
    ''' </summary>
    Sub cikis_frm()
        Dim CariKodu As cariBilgileri

        Dim DATA As DAL

        DATA = New DAL
        CariKodu = New cariBilgileri
        Dim Masa, MasaLokasyonID As String

        Try
            If urunlerPaneli.Controls.Count = 0 Then

                fis_barkod_sayi.Clear()
            Else
                ' Appending "~~~~" ensures indices 0 and 1 exist. A Tag of "12~~3" splits into
                ' {"12","3","",""}, and an empty Tag into {"","",""}.
                Dim masadizi() = Split(masaSec.Tag & "~~~~", "~~")
                ' A table number of "0" means no table is chosen, so there is nowhere to save the
                ' lines.
                If masadizi(0).ToString.Trim = "0" Then
                    Using OtomatikMesaj
                        OtomatikMesaj.ekran_mesaji = "masasecilmedi"
                        OtomatikMesaj.ShowDialog()
                        Exit Sub
                    End Using

                Else
                    Masa = masadizi(0).ToString
                    MasaLokasyonID = masadizi(1).ToString
                    ' The table and location strings are converted to Int32 on the call. The saved
                    ' ticket ID comes back as a string.
                    If Gecici_Kaydet(Masa, MasaLokasyonID) = "E" Then
                        Using OtomatikMesaj
                            OtomatikMesaj.ekran_mesaji = "hataolustu"
                            OtomatikMesaj.ShowDialog()
                            Exit Sub
                        End Using
                    End If


                End If
            End If

            CariKodu.ID = _PESINSATISCARIKODU_

            DATA.masalari_kullanima_Ac()
            Me.Close()

        Catch ex As Exception

            hata.WriteLog(ex.Data.ToString, "")
        End Try

    End Sub
    ''' <summary>
    ''' Writes the current discount and net total (total minus discount) to both the temporary
    ''' header row _ID and the main header row _ANA_FIS_ID.
    ''' </summary>
    Sub iskonto_kaydet()
        Dim sql As String

        Dim DATA As DAL
        DATA = New DAL

        sql = "UPDATE GECICIBASLIK SET INDIRIMTUTAR=" & D_urunler_iskonto_toplam & ",TUTAR=" & D_urunler_toplam - D_urunler_iskonto_toplam & " WHERE ID=" & _ID
        DATA.kaydet_Satir(sql)

        sql = "UPDATE BASLIK SET INDIRIMTUTAR=" & D_urunler_iskonto_toplam & ",TUTAR=" & D_urunler_toplam - D_urunler_iskonto_toplam & " WHERE ID=" & _ANA_FIS_ID
        DATA.kaydet_Satir(sql)

    End Sub
    ''' <summary>
    ''' Saves the whole open ticket in a single row_Save_TRANS call. The list goes in this order:
    ''' the temporary header, a delete of its old detail rows, the main header, then one detail
    ''' hashtable per line. The new temporary ID from DATA.E is stored in _ID and returned.
    ''' </summary>
    Private Function Gecici_Kaydet(ByVal Masaid As Int32, ByVal MasaLokasyon_Id As Int32) As String

        On Error Resume Next

        Dim DATA As DAL
        DATA = New DAL
        Dim hataa As Errorr

        Dim GeciciSatisNamesTable As Collections.ArrayList = New Collections.ArrayList
        Dim GeciciSatis As Collections.Hashtable = New Collections.Hashtable
        Dim GeciciOdeme As Collections.Hashtable = New Collections.Hashtable
        Dim GeciciSatis_Basilik As Collections.Hashtable = New Collections.Hashtable

        Dim musteri As String = musteri_Sec.Tag
        Dim satici As String = saticiSec.Tag

        hataa = New Errorr

        ' An empty customer tag falls back to the cash-sale account, and an empty seller tag falls
        ' back to the logged-in staff ID.
        If musteri = "" Then
            musteri = _PESINSATISCARIKODU_
        End If

        If satici = "" Then
            satici = personel_ID
        End If


        ' The first save creates an empty BASLIK row and keeps its identity as the main ticket ID.
        ' Later saves reuse it.
        If _ANA_FIS_ID = 0 Then
            ' SCOPE_IDENTITY returns the ID inserted by this same batch, so the follow-up SELECT
            ' reads back exactly the new row.
            _ANA_FIS_ID = DATA.kaydet_Satir_ver("INSERT INTO BASLIK (NOTU) VALUES ('') SELECT ID FROM BASLIK WHERE  ID = SCOPE_IDENTITY()")
        End If


        GeciciSatis.Add("ID", _ID)
        GeciciSatis.Add("TABLO", "GECICIBASLIK")

        GeciciSatis.Add("LOKASYONID", LOKASYONID)
        GeciciSatis.Add("MASAID", Masaid)
        GeciciSatis.Add("MASALOKASYONID", MasaLokasyon_Id)
        GeciciSatis.Add("CARIID", musteri)
        GeciciSatis.Add("TARIH", _Tarih)
        GeciciSatis.Add("INDIRIMTUTAR", D_urunler_iskonto_toplam)
        GeciciSatis.Add("PERSONELID", satici)
        GeciciSatis.Add("NOTU", notText.Text)
        GeciciSatis.Add("ODENEN", D_urunler_odenen_toplam)
        ' Stores the net amount, meaning the total minus the discount, in TUTAR.
        GeciciSatis.Add("TUTAR", D_urunler_toplam - D_urunler_iskonto_toplam)
        GeciciSatis.Add("ANAFISID", _ANA_FIS_ID)
        GeciciSatis.Add("KASANO", KASANO)

        ' An empty person button is saved as one person.
        If KisiBTN.Text = "" Then
            GeciciSatis.Add("KISI", "1")
        Else
            GeciciSatis.Add("KISI", KisiBTN.Text)
        End If

        GeciciSatis.Add("IS", "KAYIT")
        GeciciSatisNamesTable.Add(GeciciSatis)

        ' Each hashtable's IS key tells row_Save_TRANS what to do: KAYIT saves, SIL deletes. This
        ' entry clears GECICIFISDETAY rows before the current lines are added again.
        GeciciOdeme.Add("FISID", "FOREGEN_KEY")
        GeciciOdeme.Add("TABLO", "GECICIFISDETAY")
        GeciciOdeme.Add("IS", "SIL")
        GeciciSatisNamesTable.Add(GeciciOdeme)

        GeciciSatis_Basilik.Add("ID", _ANA_FIS_ID)
        GeciciSatis_Basilik.Add("TABLO", "BASLIK")
        GeciciSatis_Basilik.Add("LOKASYONID", LOKASYONID)
        GeciciSatis_Basilik.Add("MASALOKASYONID", MasaLokasyon_Id)
        GeciciSatis_Basilik.Add("MASAID", Masaid)
        GeciciSatis_Basilik.Add("TARIH", _Tarih)
        GeciciSatis_Basilik.Add("CARIID", musteri)
        GeciciSatis_Basilik.Add("INDIRIMTUTAR", D_urunler_iskonto_toplam)
        GeciciSatis_Basilik.Add("PERSONELID", satici)
        GeciciSatis_Basilik.Add("NOTU", notText.Text)
        GeciciSatis_Basilik.Add("TUTAR", D_urunler_toplam - D_urunler_iskonto_toplam)
        GeciciSatis_Basilik.Add("IS", "KAYIT")

        GeciciSatisNamesTable.Add(GeciciSatis_Basilik)


        Dim Sayac As Control
        Dim bursatr As satir

        For Each Sayac In urunlerPaneli.Controls
            bursatr = New satir
            bursatr = DirectCast(Sayac, satir)


            ' Each line builds its own detail hashtable for GECICIFISDETAY.
            GeciciSatisNamesTable.Add(bursatr.hasTableVer("GECICIFISDETAY"))

        Next

        DATA.row_Save_TRANS(GeciciSatisNamesTable)
        _ID = DATA.E

        Return _ID
    End Function
    ''' <summary>
    ''' Handles every line-level action. Selected lines are changed or voided, and unselected lines
    ''' are printed for the adisyon and mutfak kinds. "adisyonsecilen" prints only the selected
    ''' lines. Selection is cleared at the end either way.
    ''' </summary>
    Private Sub islem(ByVal tur As String) 'azal, arttır


        On Error Resume Next

        Dim YAZICI As dosya

        YAZICI = New dosya


        ' One writer gathers all output of this call, headed with the table and seller button
        ' texts.
        YAZICI.yeni(Me.masaSec.Text, saticiSec.Text)


        If tur <> "adisyonsecilen" Then
            Dim Sayac As Control
            Dim bursatr As satir
            ' Over a copy: voided lines leave the panel during the loop, which would skip the next.
            For Each Sayac In urunlerPaneli.Controls.Cast(Of Control)().ToArray()
                bursatr = New satir
                bursatr = DirectCast(Sayac, satir)

                If bursatr.secim Then
                    ' Uses adetbtn as the new price only when it is numeric. A non-numeric value
                    ' shows a message and skips that line. An empty value passes 0.
                    If tur = "FiyatDeğiş" Then
                        If adetbtn.Text <> "" Then
                            If IsNumeric(adetbtn.Text) Then
                                bursatr.Islem(tur, CDbl(adetbtn.Text))
                            Else
                                Using OtomatikMesaj
                                    OtomatikMesaj.ekran_mesaji = "sayisaldegergirmelisiniz"
                                    OtomatikMesaj.ShowDialog()
                                End Using

                            End If
                        Else
                            bursatr.Islem(tur, 0)
                        End If


                    ElseIf tur = "İptal" Then

                        ' The void row is written while the line still has its price and amount.
                        Dim masadizi() = Split(Me.masaSec.Tag & "~~~~", "~~")
                        IPTAL_KaydetSatir(masadizi(0), masadizi(1), bursatr)

                        ' A line with YAZILDI 0 is simply removed. Otherwise it is first marked as
                        ' voided and a kitchen cancel slip is printed before removal.
                        If bursatr.YAZILDI = 0 Then
                            bursatr.Dispose()
                            Me.urunlerPaneli.Tag = 0
                            urunlerPaneli.TabStop = urunlerPaneli.TabStop = False

                        Else
                            bursatr.Islem(tur, 0)
                            bursatr.YAZ_mutfak_Iptal_urun(YAZICI)
                            bursatr.Dispose()
                            Me.urunlerPaneli.Tag = 0
                            urunlerPaneli.TabStop = urunlerPaneli.TabStop = False
                        End If

                        ' Promotions are checked again because removing a line can change what
                        ' qualifies.
                        promasyon_bak(0, 0)


                    Else
                        bursatr.Islem(tur, 0)


                    End If
                    ' Totals are recomputed after each selected line, so every later step reads
                    ' current figures.
                    toplam_al()
                Else
                    If tur = "adisyon" Then
                        bursatr.YAZ_adisyon(YAZICI)
                    ElseIf tur = "mutfak" Then
                        bursatr.YAZ_mutfak(YAZICI)
                    ElseIf tur = "mutfak_Iptal" Then
                        bursatr.YAZ_mutfak_Iptal(YAZICI)


                    End If

                End If
            Next
            ' The new price applies to every selected line, and is cleared once they all have it.
            If tur = "FiyatDeğiş" Then adetbtn.Text = ""
        Else
            Dim Sayac As Control
            Dim bursatr As satir
            ' This loop does not remove controls, so it iterates the live collection.
            For Each Sayac In urunlerPaneli.Controls
                bursatr = New satir
                bursatr = DirectCast(Sayac, satir)

                If bursatr.secim Then
                    bursatr.YAZ_adisyon(YAZICI)
                End If

            Next
        End If
        secimiKaldir()

        If Err.Number <> 0 Then Dim hata As New Errorr : hata.WriteLog(Me.Name & "_islem" & Err.Description, "")
        adet.Focus()
        YAZICI = Nothing
        Err.Clear()
    End Sub

    Private Sub artir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles artir.MouseDown


        islem("Artır")




    End Sub

    Private Sub eksilt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles eksilt.MouseDown


        islem("Azalt")


    End Sub

    Private Sub ikram_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ikram.MouseDown


        islem("İkram")


    End Sub

    Private Sub iade_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles iade.MouseDown

            islem("İade")

    End Sub

    Private Sub fiyatDegis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fiyatDegis.MouseDown

        islem("FiyatDeğiş")

    End Sub
    ''' <summary>
    ''' Lets the user pick a table through masalarFrm, which returns its choice in the global
    ''' Aktif_masaNo, Aktif_masaAdi and MASALOKASYONID. What happens next depends on whether that
    ''' table is occupied and whether this ticket has lines. Each branch copies the choice into
    ''' masaSec and then clears the globals.
    ''' </summary>
    Private Sub masaSec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles masaSec.MouseDown


        On Error Resume Next

        Dim DATA As DAL
        DATA = New DAL()
        Dim mSatus As Boolean

        Dim Masa_Lokasyon() = Split(Me.masaSec.Tag & "~~~~", "~~")

        Using masalar As New masalarFrm


            Dim GeciciSatis As Collections.Hashtable = New Collections.Hashtable

            Dim GeciciSatis_Basilik As Collections.Hashtable = New Collections.Hashtable

            masalar.olay_Ne = masalarFrm.masa_acilisi_ne.Satisa_masaNo_ver
            masalar.ShowDialog()

            ' A non-numeric result means no table was picked, and nothing changes.
            If IsNumeric(Aktif_masaNo) Then



                mSatus = DATA.masa_dolumu(Aktif_masaNo)
                If mSatus = True Then

                    ' Moving to an occupied table while this check has lines asks through
                    ' mesajBoxfrm. OK drops this ticket and loads the chosen table's (its main
                    ' header ANAFISID stays with it); any other answer only frees the tables.
                    If urunlerPaneli.Controls.Count > 0 Then
                        mesajBoxfrm.Mesaj_text = "masadolu"
                        mesajBoxfrm.ShowDialog()


                        If mesajBoxfrm.DialogResult = Windows.Forms.DialogResult.OK Then

                            GeciciSatis.Add("ID", _ID)
                            DATA.row_Save("GECICIBASLIK", GeciciSatis, DAL.Tur.Sil)
                            ' This ticket's lines, customer and totals go; the chosen table stays chosen.
                            Dim secilen() As Object = {Aktif_masaAdi, Aktif_masaNo, MASALOKASYONID}
                            yeni_ekran()
                            ' yeni_ekran runs between the save and the restore of these globals.
                            ' The values are held in secilen so they survive it.
                            Aktif_masaAdi = secilen(0) : Aktif_masaNo = secilen(1) : MASALOKASYONID = secilen(2)

                            DATA.masa_kapat_ac(DAL.kapat_ac.kullanima_ac, 0)
                            ' Loads the chosen table's saved lines into this screen.
                            masa_icerigi_bul(Aktif_masaNo)

                            GeciciSatis_Basilik.Add("ID", _ID)
                            ' Deletes the temporary header by whatever _ID holds after the table
                            ' was loaded. _ID is then reset, so the next save makes a new one.
                            DATA.row_Save("GECICIBASLIK", GeciciSatis_Basilik, DAL.Tur.Sil)

                            _ID = 0
                            _Tarih = Now
                            masaSec.Text = Aktif_masaAdi.ToString
                            masaSec.Tag = Aktif_masaNo.ToString & "~~" & MASALOKASYONID
                            Aktif_masaAdi = ""
                            Aktif_masaNo = 0
                            MASALOKASYONID = 0

                        Else
                            DATA.masa_kapat_ac(DAL.kapat_ac.kullanima_ac, 0)
                            Aktif_masaAdi = ""
                            Aktif_masaNo = 0
                            MASALOKASYONID = 0

                        End If


                    Else


                        ' An occupied table with an empty ticket takes over that table's lines.
                        ' Its old temporary headers are then deleted by table number, and a new
                        ' one is written on the next save.
                        masa_icerigi_bul(Aktif_masaNo)


                        _ID = 0
                        _Tarih = Now

                        DATA.kaydet_Satir("DELETE FROM GECICIBASLIK WHERE MASAID=" & Aktif_masaNo)


                        masaSec.Text = Aktif_masaAdi.ToString
                        masaSec.Tag = Aktif_masaNo.ToString & "~~" & MASALOKASYONID
                        Aktif_masaAdi = ""
                        Aktif_masaNo = 0
                        MASALOKASYONID = 0



                    End If


                Else

                    ' A free table is simply attached to this ticket, and the current lines stay.
                    masaSec.Text = Aktif_masaAdi.ToString
                    masaSec.Tag = Aktif_masaNo.ToString & "~~" & MASALOKASYONID
                    Aktif_masaAdi = ""
                    Aktif_masaNo = 0
                    MASALOKASYONID = 0


                End If
            End If
        End Using


        adet.Focus()

        ' Both branches log any trapped error the same way and then clear it.
        If RESTORANTMI = False And GARSONEKRANI = True Then
            If Err.Number <> 0 Then Dim hata As New Errorr : hata.WriteLog(Me.Name & "_masaSec" & Err.Description, "")
            Err.Clear()
        Else
            If Err.Number <> 0 Then Dim hata As New Errorr : hata.WriteLog(Me.Name & "_masaSec" & Err.Description, "")
            Err.Clear()
        End If
    End Sub
    ''' <summary>
    ''' Sets up the screen in order: language, background worker, layout for the mode, numeric keys,
    ''' groups and right panel, then loads the table passed in through the Aktif_masa globals.
    ''' Application.DoEvents between steps lets pending UI messages run while the layout is built.
    ''' </summary>
    Private Sub satisEkrani_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        On Error Resume Next

        Dim DATA As DAL
        Dim lang As Language

        DATA = New DAL
        lang = New Language()
        lang.dilSecimi(Me)
        WF.RunWorkerAsync()

        ' Outside restaurant mode, the table, person and related rows and columns get zero size,
        ' so they take no space. The table button switches to the service image.
        If RESTORANTMI = False Then

            sagPanelUst.RowStyles(2).Height = 0
            sag_alt_panel.RowStyles(0).Height = 0
            sag_alt_panel.RowStyles(3).Height = 0
            cariKisi.ColumnStyles(1).Width = 0
            cariKisi.ColumnStyles(2).Width = 0
            masaSec.Image = Image.FromFile(resim_yolu & "servis2.png")

        End If

        ' The waiter screen hides the first payment column.
        If GARSONEKRANI Then
            odemePanel.ColumnStyles(0).Width = 0
        End If

        giris_kontrol()
        musteri_Sec.Text = ""
        musteri_Sec.Tag = ""

        saticiSec.Text = ""
        saticiSec.Text = ""
        ' The customer defaults to the cash-sale account, which replaces the empty tag set just
        ' above.
        musteri_Sec.Tag = _PESINSATISCARIKODU_

        numara_tuslarini_duzenle()
        Application.DoEvents()
        gruplari_duzenle()
        Application.DoEvents()
        sag_Panel_duzenle(1, 0)
        Application.DoEvents()

        masaSec.Text = Aktif_masaAdi.ToString
        masaSec.Tag = Aktif_masaNo.ToString & "~~" & MASALOKASYONID

        Application.DoEvents()
        masa_icerigi_bul(Aktif_masaNo)
        Application.DoEvents()
        ' The globals are cleared once copied into masaSec, so a later screen does not inherit
        ' this table.
        Aktif_masaAdi = ""
        Aktif_masaNo = 0
        MASALOKASYONID = 0

        gosterg_hosgeldiniz()
        Application.DoEvents()

        ' Shows the keyboard shortcuts for pay and exit as tooltips.
        ToolTip1.SetToolTip(odemeYap, "F1")
        ToolTip1.SetToolTip(cikis, "ESC")

        adet.Focus()

        If Err.Number <> 0 Then Dim hata As New Errorr : hata.WriteLog(Me.Name & "_load" & Err.Description, "")
        Err.Clear()
    End Sub

End Class
