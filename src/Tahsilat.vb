' Takes payment for the receipt open on satisEkrani. The operator builds an amount in tahsilText
' using digit keys, split buttons, a percentage discount or the yuvarlaFRM rounding dialog. Each
' payment button then posts ledger rows for satisEkrani._ANA_FIS_ID through Kaydet in one
' transaction. toplam.Tag holds the amount still owed and is shared by every handler: Kaydet
' lowers it and adds to odenen and indirilenTutar. kapat_Click hands those sums to satisEkrani
' and, once nothing remains, saves menu component rows and a GECICITOASIL row. kasaya_yazdir sends
' per-department amounts over COM1 before the printing buttons close the payment.
Imports System.IO.Ports
Public Class Tahsilat
    ''' <summary>
    ''' Running sum, over successful Kaydet calls, of each collected amount plus the discount
    ''' applied with it; kapat_Click subtracts indirilenTutar again to get the money actually
    ''' collected.
    ''' </summary>
    Dim odenen As Double = 0
    ''' <summary>
    ''' Running sum of the discounts posted by successful Kaydet calls; kapat_Click adds it to
    ''' satisEkrani._GeciciIndirim.
    ''' </summary>
    Dim indirilenTutar As Double = 0
    ''' <summary>
    ''' Set once in Load; written as CARIID on the customer ledger rows, and decides whether t7 and
    ''' t9 may be enabled.
    ''' </summary>
    Private _cari_id As String
    Dim uretilecek_secimler As New ArrayList
    ''' <summary>
    ''' Snapshot of toplam.Tag taken at load, so yazici_Click prints the full receipt total even
    ''' after partial payments have lowered the Tag.
    ''' </summary>
    Dim tplm As String

    Private Sub Tahsilat_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' A failing step is skipped rather than stopping the load; the error is written to the log
        ' at the end of the method.
        On Error Resume Next
        ' The form keeps satisEkrani's height and covers it from x 480 to the right edge, leaving
        ' that screen's left 480 pixels visible.
        Me.Height = satisEkrani.Height
        Me.Width = satisEkrani.Width - 480
        Me.Location = New Point(480, 0)
        Dim a As New DAL
        Dim puan As Double = 0
        ' SelectedIndex 0 below needs at least one currency row; with none, the setter throws and
        ' Resume Next skips it.
        a.combo_Doldur("SELECT ID,ADI FROM PARABIRIMLERI", paraBirimi)
        tahsilText.Width = panelTahsilat.Width
        ' Integer division centres the text box vertically in its panel; the currency list is
        ' centred the same way.
        tahsilText.Location = New Point(0, (panelTahsilat.Height - tahsilText.Height) \ 2)
        paraBirimi.Width = paraBirimiPAnel.Width
        paraBirimi.Location = New Point(0, (paraBirimiPAnel.Height - paraBirimi.Height) \ 2)
        paraBirimi.SelectedIndex = 0
        indirilen.Text = "0"


        ' Captions come from odeme_tiplari entries 2 to 8, 11 and 12; t9's caption is replaced
        ' further down by the points balance for card customers.
        t1.Text = odeme_tiplari.Item(2).ToString
        t2.Text = odeme_tiplari.Item(3).ToString
        t3.Text = odeme_tiplari.Item(4).ToString
        t4.Text = odeme_tiplari.Item(5).ToString
        t5.Text = odeme_tiplari.Item(6).ToString
        t6.Text = odeme_tiplari.Item(7).ToString
        t7.Text = odeme_tiplari.Item(8).ToString
        t8.Text = odeme_tiplari.Item(11).ToString
        t9.Text = odeme_tiplari.Item(12).ToString


        _cari_id = satisEkrani.musteri_Sec.Tag
        ' With no customer chosen on the sales screen, payments are posted to the cash-sale
        ' account.
        If _cari_id = "" Then
            _cari_id = _PESINSATISCARIKODU_
        End If
        If _cari_id = _PESINSATISCARIKODU_ Then
            t7.Enabled = False
            t9.Enabled = False
        Else
            t7.Enabled = True
            If cari_MUSTERIKARTNO <> "" Then
                ' getir bakiyeyi

                Dim musteri_puan As Object
                Dim musteri_harcanan As Object
                ' Earned points are the sum of PUAN × MIKTAR over every receipt line of this
                ' customer; the next query sums ALACAK already paid with payment type 12.
                musteri_puan = a.Degerver("SELECT SUM(FISDETAY.PUAN*FISDETAY.MIKTAR) AS PUAN FROM FISDETAY INNER JOIN BASLIK ON FISDETAY.FISID = BASLIK.ID WHERE BASLIK.CARIID =" & CLng(_cari_id))
                musteri_harcanan = a.Degerver("SELECT SUM(ALACAK) AS HARCANAN FROM CARIHESAP WHERE ODEMETIPI = 12 AND CARIID =" & CLng(_cari_id))

                ' An empty result, meaning no rows were summed, counts as zero.
                If musteri_puan = "" Then
                    musteri_puan = 0
                End If
                If musteri_harcanan = "" Then
                    musteri_harcanan = 0
                End If
                ' Every 100 points give one unit, less what was spent: 2550 points and 10 spent
                ' give 2550 \ 100 − 10 = 15, shown on t9 and enabled; zero or less disables it.
                puan = (musteri_puan \ 100) - musteri_harcanan
                If puan > 0 Then
                    t9.Text = puan
                    t9.Enabled = True
                Else
                    t9.Enabled = False
                End If

            End If
        End If

        tplm = toplam.Tag.ToString


        ' These hints match the keys handled in Tahsilat_KeyDown.
        ToolTip1.SetToolTip(t1, "F1")
        ToolTip1.SetToolTip(t2, "F2")
        ToolTip1.SetToolTip(t3, "F3")
        ToolTip1.SetToolTip(t4, "F4")
        ToolTip1.SetToolTip(t5, "F5")
        ToolTip1.SetToolTip(t6, "F6")
        ToolTip1.SetToolTip(t7, "F7")
        ToolTip1.SetToolTip(t8, "F8")
        ToolTip1.SetToolTip(t9, "F9")
        ToolTip1.SetToolTip(yazici, "F10")
        ToolTip1.SetToolTip(fis, "F11")
        ToolTip1.SetToolTip(yaziciFis, "F12")
        ToolTip1.SetToolTip(kapat, "ESC")

        If Err.Number <> 0 Then
            Dim hata As New Errorr
            hata.WriteLog(Me.Name & "_load" & Err.Description, "")
        End If
        Err.Clear()
    End Sub


    ''' <summary>
    ''' Adds the clicked button's caption to the tendered amount in tp, e.g. tp 50 plus a button
    ''' reading 20 gives 70; tp_TextChanged then recomputes the change.
    ''' </summary>
    Private Sub p1_Click(sender As System.Object, e As System.EventArgs) Handles p1.Click, p2.Click, p3.Click, p4.Click, p5.Click, p6.Click, p7.Click
        Dim temp As New Button
        temp = CType(sender, Button)
        tp.Text = CInt(tp.Text) + CInt(temp.Text)
    End Sub

    ''' <summary>
    ''' Resets both the tendered amount and the change shown.
    ''' </summary>
    Private Sub tp_Click(sender As Object, e As EventArgs) Handles tp.Click
        tp.Text = "0"
        paraUstuText.Text = "0"
    End Sub

    Private Sub tp_TextChanged(sender As Object, e As EventArgs) Handles tp.TextChanged
        On Error Resume Next

        ' Change = tendered − amount to collect, e.g. 100 − 73.5 = 26.5; while tp is "0" the
        ' change field is left as it is.
        If tahsilText.Text <> "" And tp.Text <> "0" Then
            paraUstuText.Text = CDbl(tp.Text) - CDbl(tahsilText.Text.ToString)
        End If
        ' The amount to collect is never allowed above the shown total.
        If IsNumeric(tahsilText.Text.ToString) Then
            If CDbl(tahsilText.Text.ToString) > CDbl(toplam.Text.ToString) Then
                tahsilText.Text = _yuvarla(toplam.Text)
            End If
        End If
        Err.Clear()

    End Sub

    ''' <summary>
    ''' Splits the shown total by the clicked button's Tag, e.g. 90 with Tag 3 gives 30; the cursor
    ''' is put at the end so further typing appends.
    ''' </summary>
    Private Sub t_Click(sender As System.Object, e As System.EventArgs) Handles t.Click, b2.Click, b3.Click
        Dim temp As New Button
        temp = CType(sender, Button)
        tahsilText.Text = _yuvarla(CDbl(toplam.Text) / CDbl(temp.Tag)).ToString
        tahsilText.SelectionStart = tahsilText.TextLength
        tahsilText.Focus()
    End Sub

    Private Sub c_Click(sender As System.Object, e As System.EventArgs) Handles c.Click
        tahsilText.Text = ""
        tahsilText.Focus()
    End Sub

    Private Sub r1_Click(sender As System.Object, e As System.EventArgs) Handles r0.Click, r1.Click, r2.Click, r3.Click, r4.Click, r5.Click, r6.Click, r7.Click, r8.Click, r9.Click, rn.Click
        On Error Resume Next
        Dim temp As New Button
        temp = CType(sender, Button)
        ' A lone "0" or non-numeric text is dropped before appending, so "0" followed by 5 becomes
        ' "5" and not "05".
        If tahsilText.Text.Trim = "0" Then
            tahsilText.Text = ""
        End If
        If Not IsNumeric(tahsilText.Text.Trim) Then
            tahsilText.Text = ""
        End If

        tahsilText.Text = tahsilText.Text & temp.Text
        tahsilText.SelectionStart = tahsilText.TextLength
        tahsilText.Focus()
        Err.Clear()
    End Sub

    Private Sub indirim_Click(sender As System.Object, e As System.EventArgs) Handles indirim.Click
        ' Only with an amount typed and a non-zero owed total; the typed amount is read as a
        ' percentage of toplam.Tag.
        If tahsilText.Text.ToString <> "" And toplam.Tag <> "0" AndAlso toplam.Tag <> "" Then
            ' E.g. Tag 200 and 10 typed give a discount of 20, a shown total of 180 and 180 to
            ' collect; because the base is Tag and not the shown total, a second discount replaces
            ' the first rather than stacking.
            indirilen.Text = (CDbl(toplam.Tag / 100) * CDbl(tahsilText.Text.ToString))
            indirilen.Text = _yuvarla(indirilen.Text).ToString

            tahsilText.Text = 0
            toplam.Text = CDbl(toplam.Tag.ToString) - CDbl(indirilen.Text.ToString)
            tahsilText.Text = toplam.Text
        End If
    End Sub

    ''' <summary>
    ''' Cancels the discount: the shown total goes back to the owed amount in Tag and the amount to
    ''' collect to 0.
    ''' </summary>
    Private Sub indirilen_Click(sender As Object, e As EventArgs) Handles indirilen.Click
        indirilen.Text = 0
        tahsilText.Text = 0
        toplam.Text = toplam.Tag
    End Sub

    ''' <summary>
    ''' Posts tahsilText as a payment of the type held in the clicked button's Tag; borc is passed
    ''' as Nothing, which a Decimal parameter receives as 0.
    ''' </summary>
    Private Sub nakit_Click(sender As System.Object, e As System.EventArgs) Handles t1.Click, t2.Click, t3.Click, t4.Click, t5.Click, t6.Click, t7.Click, t8.Click

        Dim temp As New Button
        temp = CType(sender, Button)
        Kaydet(temp.Tag, tahsilText.Text.ToString, Nothing, sender.text)
    End Sub
    Private Sub Tahsilat_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' F1 to F6 and F8 post straight away; only F7 and F9 check the button's Enabled state,
        ' since those buttons depend on the customer.
        Select Case e.KeyCode
            Case Keys.F1
                nakit_Click(t1, e)
            Case Keys.F2
                nakit_Click(t2, e)
            Case Keys.F3
                nakit_Click(t3, e)
            Case Keys.F4
                nakit_Click(t4, e)
            Case Keys.F5
                nakit_Click(t5, e)
            Case Keys.F6
                nakit_Click(t6, e)
            Case Keys.F7
                If t7.Enabled Then nakit_Click(t7, e)
            Case Keys.F8
                nakit_Click(t8, e)
            Case Keys.F9
                If t9.Enabled Then t9_Click(t9, e)
            Case Keys.F10
                yazici.PerformClick()
            Case Keys.F11
                fis.PerformClick()
            Case Keys.F12
                yaziciFis.PerformClick()
            Case Keys.Escape
                kapat_Click(kapat, e)
        End Select

    End Sub
    Private Sub t9_Click(sender As System.Object, e As System.EventArgs) Handles t9.Click
        Dim temp As New Button
        temp = CType(sender, Button)
        ' Pays with points only up to what is owed: total 40 with a balance of 15 pays 15, total
        ' 10 with a balance of 15 pays 10.
        If IsNumeric(toplam.Text) AndAlso IsNumeric(t9.Text) AndAlso CDbl(toplam.Text.ToString) > CDbl(t9.Text) Then
            tahsilText.Text = t9.Text
        Else
            tahsilText.Text = toplam.Text
        End If

        ' The caption goes back to the payment type name and the button is disabled, so the
        ' balance can be spent once per opening of this form.
        t9.Text = odeme_tiplari.Item(12).ToString
        t9.Enabled = False
        Kaydet(temp.Tag, tahsilText.Text.ToString, Nothing, sender.text)


    End Sub

    ''' <summary>
    ''' Builds two or three CARIHESAP rows for one payment and saves them together in
    ''' row_Save_TRANS; only a successful save updates Tag, odenen and indirilenTutar and reports to
    ''' the sales screen.
    ''' </summary>
    Private Sub Kaydet(ByVal odeme_tipi As String, ByVal alacak As Decimal, ByVal borc As Decimal, ByVal islem_sekli As String)
        On Error Resume Next
        Dim d As New DAL
        Dim sepet As New ArrayList
        Dim s As New Hashtable
        Dim s2 As New Hashtable
        Dim s3 As New Hashtable
        Dim s4 As New Hashtable
        uretilecek_secimler.Clear()
        ' Every row is tied to the sales screen's main receipt; a value of 0 stops the save
        ' further down.
        Dim ana_fis_Id As String = satisEkrani._ANA_FIS_ID

        'ANA FİŞE KAYDEDİLİCEK
        s3.Add("ID", 0)
        s3.Add("TABLO", "CARIHESAP")
        s3.Add("FISID", ana_fis_Id)
        s3.Add("CARIID", _cari_id)
        s3.Add("ODEMETIPI", "1")
        s3.Add("PARABIRIMI", _ANAPARABIRIMI)
        s3.Add("KUR", "1")
        s3.Add("ALACAK", borc)
        s3.Add("BORC", alacak)
        s3.Add("TARIH", Date.Now)
        s3.Add("KASANO", KASANO)
        s3.Add("NOTU", "")
        s3.Add("IS", "KAYIT")
        sepet.Add(s3)

        ' The payment row itself, in the currency chosen in paraBirimi, with the rate always "1".
        s2.Add("ID", 0)
        s2.Add("TABLO", "CARIHESAP")
        s2.Add("FISID", ana_fis_Id)
        s2.Add("CARIID", _cari_id)
        s2.Add("ODEMETIPI", odeme_tipi)
        s2.Add("PARABIRIMI", paraBirimi.SelectedValue.ToString)
        s2.Add("KUR", "1")
        s2.Add("ALACAK", alacak)
        s2.Add("BORC", borc)
        s2.Add("TARIH", Date.Now)
        s2.Add("KASANO", KASANO)
        s2.Add("NOTU", "")
        s2.Add("IS", "KAYIT")
        sepet.Add(s2)
        ' For types 3 to 7 a third row posts the amount as BORC to the account that ODEMETIPLARI
        ' links to that payment type.
        If odeme_tipi = "3" Or odeme_tipi = "4" Or odeme_tipi = "5" Or odeme_tipi = "6" Or odeme_tipi = "7" Then
            s4.Add("ID", 0)
            s4.Add("TABLO", "CARIHESAP")
            s4.Add("FISID", ana_fis_Id)
            s4.Add("CARIID", d.Degerver("SELECT CARIID FROM ODEMETIPLARI WHERE (ID = " & CInt(odeme_tipi) & ")"))
            s4.Add("ODEMETIPI", odeme_tipi)
            s4.Add("PARABIRIMI", paraBirimi.SelectedValue.ToString)
            s4.Add("KUR", "1")
            s4.Add("ALACAK", 0)
            s4.Add("BORC", alacak)
            s4.Add("TARIH", Date.Now)
            s4.Add("KASANO", KASANO)
            s4.Add("NOTU", "")
            s4.Add("IS", "KAYIT")
            sepet.Add(s4)
        End If

        ' The rows are built first but never saved without a main receipt ID; the operator sees
        ' the error message instead.
        If satisEkrani._ANA_FIS_ID = 0 Then
            ' Using disposes the default form instance after the dialog closes, so the next access
            ' creates a new one.
            Using mesajform As OtomatikMesaj = OtomatikMesaj
                OtomatikMesaj.ekran_mesaji = "hatakayityapilamadi"
                OtomatikMesaj.ShowDialog()
            End Using
            Exit Sub
        End If
        d.row_Save_TRANS(sepet)
        ' E = "E" marks a failed save; nothing on the form changes, so the same amount can be
        ' posted again.
        If d.E = "E" Then
            Using mesajform As OtomatikMesaj = OtomatikMesaj
                OtomatikMesaj.ekran_mesaji = "hatakayityapilamadi"
                OtomatikMesaj.ShowDialog()
            End Using
        Else
            If satisEkrani._ANA_FIS_ID <> 0 Then
                'toplam = FİŞ toplam - tahsilat toplamı - indirilen orani
                toplam.Tag = CDec(toplam.Tag.ToString) - CDec(tahsilText.Text.ToString) - CDec(indirilen.Text.ToString)
                'ODENEN= ODENEN + TAHSİLAT TOPLAMINA İNDİRİLENLER DAHİL
                odenen = odenen + CDbl(tahsilText.Text.ToString) + CDbl(indirilen.Text.ToString) ''kapata tuşuna basınca odenen kadar tutarı ödendin kısmından çıkartır
                'İNDİRİLEN TOPLAMINI ARTIR
                indirilenTutar = indirilenTutar + CDbl(indirilen.Text.ToString)
                ' The shown total never goes below 0 even if Tag does. Worked example: Tag 200,
                ' discount 20, amount 180 give Tag 0, odenen 200 and indirilenTutar 20.
                If CDbl(toplam.Tag.ToString) > 0 Then
                    toplam.Text = toplam.Tag
                Else
                    toplam.Text = "0"
                End If
                ' A zero amount makes tahsilText_TextChanged disable every payment button until a
                ' new amount is entered.
                tahsilText.Text = "0"

                indirilen.Enabled = False
                indirim.Enabled = False
                ' If indirilen held another value, this raises indirilen_TextChanged, which sets
                ' indirim.Enabled from the new "0".
                indirilen.Text = 0
            Else
                Using mesajform As OtomatikMesaj = OtomatikMesaj
                    OtomatikMesaj.ekran_mesaji = "hatakayityapilamadi"
                    OtomatikMesaj.ShowDialog()
                End Using
            End If

            ' String-to-number comparison; for type 8 the borc amount is sent to the sales screen
            ' display, otherwise alacak, both with the remaining Tag rounded.
            If odeme_tipi = 8 Then
                satisEkrani.gosterge_tahsilat(islem_sekli, borc, _yuvarla(toplam.Tag))
            Else
                satisEkrani.gosterge_tahsilat(islem_sekli, alacak, _yuvarla(toplam.Tag))
            End If
            If Err.Number <> 0 Then
                Dim hata As New Errorr
                hata.WriteLog(Me.Name & "_kaydet" & Err.Description, "")
            End If
            Err.Clear()
        End If
    End Sub

    Private Sub tahsilText_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tahsilText.KeyPress
        On Error Resume Next
        ' Backspace (8) passes untouched; a comma and any other code below 46 are turned into ".";
        ' c or C clears the field.
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) = 44 Then
                e.KeyChar = "."
            Else
                If Asc(e.KeyChar) < 46 Then
                    e.KeyChar = "."
                Else
                    If e.KeyChar = "c" Or e.KeyChar = "C" Then
                        e.Handled = True
                        tahsilText.Text = ""
                    Else
                        ' Everything else outside the digits 48 to 57 is swallowed, including a
                        ' typed "." or "/", so a decimal point only gets in through the comma and
                        ' low-code branches above.
                        If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                            e.Handled = True
                        End If
                    End If
                End If
            End If
        End If
        Err.Clear()
    End Sub

    Private Sub tahsilText_TextChanged(sender As Object, e As EventArgs) Handles tahsilText.TextChanged
        On Error Resume Next
        ' Same change calculation as tp_TextChanged, so editing either value keeps the change
        ' current.
        If tahsilText.Text <> "" And tp.Text <> "0" Then
            paraUstuText.Text = CDbl(tp.Text) - CDbl(tahsilText.Text.ToString)
        End If
        If IsNumeric(tahsilText.Text.ToString) Then

            If CDbl(tahsilText.Text.ToString) > CDbl(toplam.Text.ToString) Then
                ' Setting the clamped value raises this handler once more with the total itself.
                tahsilText.Text = _yuvarla(toplam.Text)
            End If
        End If


        ' With nothing to collect, every payment button and the discount button are disabled.
        If tahsilText.Text = "0" Or tahsilText.Text = "" Then

            t1.Enabled = False
            t2.Enabled = False
            t3.Enabled = False
            t4.Enabled = False
            t5.Enabled = False
            t6.Enabled = False
            t7.Enabled = False
            t8.Enabled = False
            t9.Enabled = False
            indirim.Enabled = False
        ElseIf CDbl(tahsilText.Text.ToString) > CDbl(toplam.Text.ToString) Then
            t1.Enabled = False
            t2.Enabled = False
            t3.Enabled = False
            t4.Enabled = False
            t5.Enabled = False
            t6.Enabled = False
            t7.Enabled = False
            t8.Enabled = False
            t9.Enabled = False
        Else
            t1.Enabled = True
            t2.Enabled = True
            t3.Enabled = True
            t4.Enabled = True
            t5.Enabled = True
            t6.Enabled = True
            t7.Enabled = True
            t8.Enabled = True
            t9.Enabled = True
            ' The discount button treats the amount as a percentage, so it is offered only for
            ' amounts below 100.
            If CDbl(tahsilText.Text.ToString) < 100 Then
                indirim.Enabled = True
            Else
                indirim.Enabled = False
            End If

        End If
        ' t7 is recomputed after the general rule because it must stay off for the cash-sale
        ' customer whatever the amount.
        If tahsilText.Text = "0" Or tahsilText.Text = "" Then
            t7.Enabled = False
        Else
            If _cari_id = _PESINSATISCARIKODU_ Then
                t7.Enabled = False
            Else
                t7.Enabled = True
            End If
        End If
        ' Points only while the button shows a balance (set in Load for card customers).
        If Not IsNumeric(t9.Text) Then t9.Enabled = False
        Err.Clear()
    End Sub

    ''' <summary>
    ''' Every closing path (ESC, kapat, the printing buttons and fatura) ends here. Only money
    ''' actually collected, odenen − indirilenTutar, is added to the sales screen's paid total: 200
    ''' paid with a 20 discount adds 180.
    ''' </summary>
    Private Sub kapat_Click(sender As System.Object, e As System.EventArgs) Handles kapat.Click
        On Error Resume Next
        Dim s As New Hashtable
        Dim k_mus As New Hashtable

        Dim d As New DAL
        Dim odemeTamamlandi As Boolean = False
        Dim sepet As New ArrayList

        satisEkrani._GeciciIndirim += indirilenTutar

        satisEkrani.D_urunler_odenen_toplam += _yuvarla(odenen - indirilenTutar)

        satisEkrani.alt_toplam_Al()
        satisEkrani.iskonto_kaydet()

        ' Numeric comparison: payment counts as complete only when the owed Tag is exactly 0.
        If toplam.Tag.ToString = 0 Then
            odemeTamamlandi = True
        Else
            odemeTamamlandi = False
        End If
        ' Only when the sales screen reports nothing left to pay is the receipt finalised;
        ' otherwise the sales screen gets the completion flag through secimiKaldir_odeme.
        If satisEkrani.D_urunler_kalan_toplam = 0 Then


            ' Two parts: components whose SECILIR is 0, joined by parent stock ID, and components
            ' whose SECILIR is 1, joined by parent and by the chosen barcode (SECILEN). The WHERE
            ' on MENU columns drops receipt lines with no component match. Quantity is line MIKTAR
            ' × component MIKTAR, e.g. 2 menus × 1 = 2.
            Dim sorgu_secimler As String = "SELECT MENU.STOKID,MENU.BARKOD,GECICIFISDETAY.MIKTAR *MENU.MIKTAR AS ADET,GECICIFISDETAY.KDV,GECICIFISDETAY.DEPARTMANID, GECICIFISDETAY.PERSONELID FROM MENU RIGHT OUTER JOIN GECICIFISDETAY ON MENU.USTSTOKID = GECICIFISDETAY.STOKID WHERE (MENU.SECILIR = 0) And (GECICIFISDETAY.FISID = " & CLng(satisEkrani._ID) & ")" &
                "UNION SELECT MENU_1.STOKID, MENU_1.BARKOD, GECICIFISDETAY_1.MIKTAR * MENU_1.MIKTAR AS ADET, GECICIFISDETAY_1.KDV, GECICIFISDETAY_1.DEPARTMANID, GECICIFISDETAY_1.PERSONELID FROM MENU AS MENU_1 RIGHT OUTER JOIN GECICIFISDETAY AS GECICIFISDETAY_1 ON MENU_1.BARKOD = GECICIFISDETAY_1.SECILEN AND MENU_1.USTSTOKID = GECICIFISDETAY_1.STOKID WHERE (MENU_1.SECILIR = 1) And (GECICIFISDETAY_1.FISID = " & CLng(satisEkrani._ID) & ")"

            Dim rd_secimler As SqlClient.SqlDataReader = d.data_redaer(sorgu_secimler)
            If rd_secimler.HasRows Then
                sepet.Clear()


                Do While rd_secimler.Read

                    Dim s2_secimler As New Hashtable
                    Dim s4_secimler As New Hashtable

                    ' Each component becomes a zero-priced GECICIFISDETAY line with YON −1 and
                    ' ODENDI 1, using the department, VAT and staff values of its parent line.
                    s2_secimler.Add("ID", "")
                    s2_secimler.Add("TABLO", "GECICIFISDETAY")
                    s2_secimler.Add("FISID", satisEkrani._ID)
                    s2_secimler.Add("STOKID", rd_secimler("STOKID").ToString)
                    s2_secimler.Add("BARKOD", rd_secimler("BARKOD").ToString)
                    s2_secimler.Add("CARPAN", 1)
                    s2_secimler.Add("ADI", "")
                    s2_secimler.Add("YON", -1)
                    s2_secimler.Add("MIKTAR", rd_secimler("ADET").ToString)
                    s2_secimler.Add("FIYAT", 0)
                    s2_secimler.Add("TUTAR", 0)
                    s2_secimler.Add("KDV", rd_secimler("KDV").ToString)
                    s2_secimler.Add("INDIRIM", 0)
                    s2_secimler.Add("PUAN", 0)
                    s2_secimler.Add("DURUM", 0)
                    s2_secimler.Add("DEPARTMANID", rd_secimler("DEPARTMANID").ToString)
                    s2_secimler.Add("YAZICI", "")
                    s2_secimler.Add("YAZILDI", 1)
                    s2_secimler.Add("ASILFIYAT", 0)
                    s2_secimler.Add("EKFIYATTOPLAMI", 0)
                    s2_secimler.Add("URUNEK", "")
                    s2_secimler.Add("PERSONELID", rd_secimler("PERSONELID").ToString)
                    s2_secimler.Add("SECILEN", "")
                    s2_secimler.Add("SANDALYE", 1)
                    s2_secimler.Add("ODENDI", 1)
                    s2_secimler.Add("IS", "KAYIT")
                    sepet.Add(s2_secimler)
                Loop
            End If
            rd_secimler.Close()
            ' Added last, so the GECICITOASIL row follows the component rows in the same
            ' transaction; it is saved even when the query returned no rows.
            s.Add("ID", satisEkrani._ID)
            s.Add("FISID", satisEkrani._ANA_FIS_ID)
            s.Add("TABLO", "GECICITOASIL")
            s.Add("IS", "KAYIT")
            sepet.Add(s)
            d.row_Save_TRANS(sepet)
            ' A failed save keeps the paid receipt on the sales screen, so closing payment again
            ' saves it once more.
            If d.E = "E" Then
                Using mesajform As OtomatikMesaj = OtomatikMesaj
                    OtomatikMesaj.ekran_mesaji = "hatakayityapilamadi"
                    OtomatikMesaj.ShowDialog()
                End Using
            Else
                ' A new screen is opened only after a successful save.
                satisEkrani.yeni_ekran()
            End If
        Else
            satisEkrani.secimiKaldir_odeme(odemeTamamlandi)
        End If
        Err.Clear()
    End Sub

    Private Sub indirilen_TextChanged(sender As Object, e As EventArgs) Handles indirilen.TextChanged
        ' Discount stays available only while no discount is applied.
        If indirilen.Text.ToString = "0" Or indirilen.Text.ToString = "" Then
            indirim.Enabled = True
        Else
            indirim.Enabled = False
        End If
    End Sub

    Private Sub yazici_Click(sender As System.Object, e As System.EventArgs) Handles yazici.Click
        ' The string operands convert to numbers: tplm "200" minus indirilen "20" prints 180.
        satisEkrani.adisyonu_yaz(tplm.ToString - indirilen.Text.ToString)
        kapat_Click(sender, e)
    End Sub

    Private Sub fis_Click(sender As System.Object, e As System.EventArgs) Handles fis.Click
        ' Without COM1 in the port list nothing is sent and the form stays open.
        If Not genleDegiskenler.portlar.Contains("COM1") Then
            Using mesajform2 As OtomatikMesaj = OtomatikMesaj
                OtomatikMesaj.ekran_mesaji = "com1bulunamadi"
                OtomatikMesaj.ShowDialog()
            End Using
        Else
            kasaya_yazdir()
            kapat_Click(sender, e)
        End If

    End Sub
    ''' <summary>
    ''' Sends each department's receipt total to the register as 13-character codes, with at most 99
    ''' units per code. Worked example for department 3 with T = 250.5: two codes of 99, then the
    ''' remainder 52.5 as "2701" + "003" + "52" + "500", passed to barkod_Checksum with length 13.
    ''' </summary>
    Private Sub kasaya_yazdir()
        On Error Resume Next
        Dim pakat As String

        Dim deg As New DAL
        Dim br As String = "1"
        Dim bolum As Integer = 1
        Dim tutar As String = ""
        Dim ToplamKasaTtr As Double
        Dim cıkarılacakTutar As Double

        'Kasaya Yazdırılacakların departmanlara göre 99 ar 99 ar yazılması gerekiyor
        ' Kasaya Yazdırılacak
        Dim sorguKasaDep = "SELECT DEPARTMANID, SUM(TUTAR + EKFIYATTOPLAMI) AS T FROM GECICIFISDETAY WHERE (FISID = " & CLng(satisEkrani._ID) & ") GROUP BY DEPARTMANID"
        Dim rdKasaDep As SqlClient.SqlDataReader = deg.data_redaer(sorguKasaDep)
        If rdKasaDep.HasRows Then
            Do While rdKasaDep.Read
                br = rdKasaDep("DEPARTMANID").ToString
                ToplamKasaTtr = rdKasaDep("T")
                cıkarılacakTutar = 0
                ' The number of full 99-unit codes; a total of exactly 198 sends two codes and no
                ' remainder.
                bolum = Math.Floor(ToplamKasaTtr / 99)
                If bolum > 0 Then
                    For i As Integer = 1 To bolum
                        pakat = ""
                        pakat = "2701" & br.PadLeft(3, "0") & "99" & "000"
                        pakat = (deg.barkod_Checksum(pakat, 13) & vbLf & vbCr)
                        SendSerialData(pakat)
                        ' Pause of 300 ms between codes sent to the register.
                        Threading.Thread.Sleep(300)
                        cıkarılacakTutar = i * 99
                    Next
                End If
                ' The remainder is always below 99, so it fits the two-digit integer part of the
                ' code.
                ToplamKasaTtr = ToplamKasaTtr - cıkarılacakTutar
                If ToplamKasaTtr > 0 Then
                    ' InvariantCulture guarantees "." as separator, and the appended "." makes
                    ' Split return at least two parts: 52 becomes "52." and a fraction of "",
                    ' padded to "000".
                    tutar = ToplamKasaTtr.ToString(System.Globalization.CultureInfo.InvariantCulture) & "."
                    Dim bakiye As String() = Split(tutar, ".")
                    ' The fraction is cut to three digits and padded on the right, so .5 becomes
                    ' "500".
                    bakiye(1) = Mid(bakiye(1).ToString, 1, 3).Trim
                    pakat = "2701" & br.PadLeft(3, "0") & bakiye(0).PadLeft(2, "0") & bakiye(1).PadRight(3, "0")
                    pakat = (deg.barkod_Checksum(pakat, 13) & vbLf & vbCr)
                    SendSerialData(pakat)
                    Threading.Thread.Sleep(300)
                End If
            Loop
        End If
        rdKasaDep.Close()

        Err.Clear()
    End Sub

    Private Sub SendSerialData(data As String)
        Try
            ' COM1 is opened and closed for every code; WriteLine adds the port's NewLine after
            ' the LF and CR already in the data.
            Using SerialPort As SerialPort = My.Computer.Ports.OpenSerialPort("COM1")
                SerialPort.WriteLine(data)
            End Using
        Catch ex As Exception
            ' The message is shown once for each code that fails to send.
            Using mesaj_form As OtomatikMesaj = OtomatikMesaj
                OtomatikMesaj.ekran_mesaji = "com1bulunamadi"
                OtomatikMesaj.ShowDialog()
            End Using
        End Try
    End Sub


    Private Sub yaziciFis_Click(sender As System.Object, e As System.EventArgs) Handles yaziciFis.Click
        ' Unlike fis_Click, there is no COM1 check here; SendSerialData reports any failure
        ' itself, and the bill is then printed with 0 as its amount.
        kasaya_yazdir()
        Application.DoEvents()
        satisEkrani.adisyonu_yaz(0)
        kapat_Click(sender, e)
    End Sub

    Private Sub yuvarlama_Click(sender As System.Object, e As System.EventArgs) Handles yuvarlama.Click
        On Error Resume Next
        Using yuv As yuvarlaFRM = yuvarlaFRM
            ' The dialog receives the shown total.
            yuvarlaFRM.gelen.Text = toplam.Text
            yuvarlaFRM.ShowDialog()
            ' The dialog receives the shown total. The gap between the owed amount and the amount
            ' typed there becomes the discount, e.g. 103.40 rounded to 100 gives 3.40.
            indirilen.Text = _yuvarla(CDbl(toplam.Tag.ToString) - CDbl(yuvarlaFRM.tutar.Text.ToString))
            ' The shown total and the amount to collect are recomputed from Tag, as the percentage
            ' discount does.
            toplam.Text = CDbl(toplam.Tag.ToString) - CDbl(indirilen.Text.ToString)
            tahsilText.Text = toplam.Text
        End Using
        Err.Clear()

    End Sub

    Private Sub fatura_Click(sender As System.Object, e As System.EventArgs) Handles fatura.Click
        ' Only closes the payment through kapat_Click.
        kapat_Click(sender, e)

    End Sub

End Class
