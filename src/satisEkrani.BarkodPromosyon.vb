' Turns a scanned code into a sale line on the sales form and applies promotions. Barkoddan_ara
' decodes scale labels into a product code with a weight, count or price, looks the product up at
' the staff price column, applies the multiplier typed in adetbtn, adds a satir control to
' urunlerPaneli, updates the running totals and echoes the line to a COM6 display or a second
' screen. It then calls promasyon_bak, which adds bonus lines by calling Barkoddan_ara back,
' removes and re-adds total-based promotion lines, and rebuilds totals through toplam_al.
' fis_barkod_sayi, shared by both, holds the accumulated quantity of each barcode on the receipt.
Imports System.IO.Ports
Imports System.Windows.Forms.AxHost
Partial Public Class satisEkrani
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' yeni_fiyat forces a unit price when non-zero, adinin_basina_ek is put in front of the line
    ''' name and marks promotion lines, and prm_durum decides whether promotions are checked after
    ''' the line is added.
    ''' </summary>
    Private Sub Barkoddan_ara(ByVal gelen_barkod As String, Optional ByVal yeni_fiyat As Double = 0, Optional ByVal adinin_basina_ek As String = "", Optional ByVal prm_durum As Boolean = True)
        Dim urunAdet As Double

        ' Any failing statement is skipped and the next one runs. A failure while the line is built
        ' is logged and adds no line, as the nested calls below clear Err before they return.
        On Error Resume Next
        Dim dal As New DAL
        ' "F" in adetbtn turns the scan into a price check: the barcode's price at the staff price
        ' column is shown, the entry fields are cleared and no line is added.
        If adetbtn.Text = "F" Then

            Using OtomatikMesaj
                OtomatikMesaj.ek_masaj = _yuvarla(dal.Degerver("SELECT " & personel_fiyat_ADI & " FROM STOKBARKOD  WHERE  BARKOD = '" & gelen_barkod.Trim.Replace("'", "''") & "'"))
                OtomatikMesaj.ShowDialog()
            End Using
            adet.Text = ""
            adetbtn.Text = ""
            Exit Sub
        End If
        Dim stmps() As String
        ReDim stmps(0)
        Dim _Barkod As String = ""
        Dim miktar_ As Double = 1
        Dim fiyat_ As Double = yeni_fiyat
        ' The seller picked in saticiSec wins; with no pick, the logged-in staff member gets the
        ' line.
        Dim PERSONEL_ID_AL As String = saticiSec.Tag
        Dim ilk As String
        Dim yazi As String = ""

        If PERSONEL_ID_AL = "" Then
            PERSONEL_ID_AL = personel_ID
        End If


        ' A code that starts with the customer card prefix is compared over exactly the prefix's
        ' length and selects a customer instead of adding a line.
        If Mid(gelen_barkod, 1, _MUSTERIKARTBASLANGIC_.ToString.Length) = _MUSTERIKARTBASLANGIC_ Then

            musteribul(gelen_barkod)
            Return
        End If

        _okunan_barkod = ""

        ' Longer labels with a scale prefix carry the product code in characters 1 to 7 and a
        ' five-digit value in 8 to 12. For a weight label, "01250" gives 1.25; for a count label
        ' it gives 1250; for a price label it gives a fixed price of 12.50 with quantity 1.
        If gelen_barkod.Length > 7 Then

            If Mid(gelen_barkod, 1, 2) = _TERAZITARTIM1_ Or Mid(gelen_barkod, 1, 2) = _TERAZITARTIM2_ Or Mid(gelen_barkod, 1, 2) = _TERAZITARTIM3_ Then
                _Barkod = Mid(gelen_barkod, 1, 7)

                miktar_ = CDbl(Mid(gelen_barkod, 8, 5)) / 1000
            ElseIf Mid(gelen_barkod, 1, 2) = _TERAZIADET_ Then
                _Barkod = Mid(gelen_barkod, 1, 7)
                miktar_ = Mid(gelen_barkod, 8, 5)
            ElseIf Mid(gelen_barkod, 1, 2) = _TERAZITUTAR_ Then
                _Barkod = Mid(gelen_barkod, 1, 7)
                fiyat_ = CDbl(Mid(gelen_barkod, 8, 5)) / 100
                miktar_ = 1
            Else
                _Barkod = gelen_barkod
                miktar_ = 1
            End If

        ElseIf gelen_barkod.Length = 7 Then
            ' A bare seven-character weight code opens the scale dialog, and its reading in
            ' teraziMiktar becomes the quantity. A zero reading ends the scan with no line.
            If Mid(gelen_barkod, 1, 2) = _TERAZITARTIM1_ Or Mid(gelen_barkod, 1, 2) = _TERAZITARTIM2_ Or Mid(gelen_barkod, 1, 2) = _TERAZITARTIM3_ Then
                treazigelen.barkod = gelen_barkod

                treazigelen.ShowDialog()

                If IsNumeric(teraziMiktar) Then

                    _Barkod = gelen_barkod
                    miktar_ = teraziMiktar

                Else
                    _Barkod = gelen_barkod
                    miktar_ = 1

                End If

                If teraziMiktar = 0 Then

                    Exit Sub

                End If


            Else
                _Barkod = gelen_barkod
                miktar_ = 1
            End If

        Else
            _Barkod = gelen_barkod
            miktar_ = 1
        End If

        ' One row per matching barcode, with the unit's multiplier, VAT, discount, points,
        ' department and group printer. Single quotes in the code are doubled.
        Dim Sqlstr As String = "SELECT STOK.ID, STOK.ADI, STOKBARKOD.BARKOD, BIRIM.CARPAN, STOKBARKOD.BIRIMID, STOKBARKOD." & personel_fiyat_ADI & " AS FIYAT, DEPARTMAN.KDV, STOK.INDIRIM, STOK.PUAN, DEPARTMAN.ID AS DEPID, STOKGRUP.ADI AS GRUPADI," &
      " STOKGRUP.YAZICI FROM STOKGRUP RIGHT OUTER JOIN STOK ON STOKGRUP.ID = STOK.STOKGRUPID LEFT OUTER JOIN BIRIM RIGHT OUTER JOIN STOKBARKOD ON BIRIM.ID = STOKBARKOD.BIRIMID ON STOK.ID = STOKBARKOD.STOKID" &
      " LEFT OUTER JOIN DEPARTMAN ON STOK.DEPARTMANID = DEPARTMAN.ID WHERE (STOKBARKOD.BARKOD = '" & _Barkod.Replace("'", "''") & "')"

        Dim reader As SqlClient.SqlDataReader = dal.data_redaer(Sqlstr)
        If reader.HasRows Then

            ' Every row the barcode matches adds its own line.
            While reader.Read

                ' A price-carrying scale label and a promotion's bonus line keep their own price.
                ' Otherwise a zero price in the staff price column asks for a price. Cancel,
                ' non-numeric text or zero adds nothing.
                If fiyat_ <> 0 Or adinin_basina_ek <> "" Then
                    yeni_fiyat = fiyat_
                ElseIf CDbl(reader("FIYAT").ToString) = 0 Then

                    Using fiys As New fiyatSor

                        If fiys.ShowDialog() = Windows.Forms.DialogResult.OK Then

                            If IsNumeric(fiys.fiyat.Text) Then
                                yeni_fiyat = fiys.fiyat.Text
                            Else
                                yeni_fiyat = 0
                            End If

                        Else
                            reader.Close()
                            Exit Sub

                        End If

                    End Using

                    If yeni_fiyat = 0 Then

                        Using OtomatikMesaj
                            OtomatikMesaj.ekran_mesaji = "fiyatyok"
                            OtomatikMesaj.ShowDialog()
                        End Using
                        reader.Close()
                        Exit Sub

                    End If

                Else

                    yeni_fiyat = CDbl(reader("FIYAT").ToString)

                End If


                ' Only customers on account are checked, not the cash-sale code. With limit 1000,
                ' balance 900 and a running total of 80, a unit price of 30 gives 110, over the
                ' 100 left, so the line is refused.
                If (musteri_Sec.Tag.ToString.Trim <> "") And (musteri_Sec.Tag.ToString.Trim <> _PESINSATISCARIKODU_.ToString) Then
                    If D_urunler_toplam + yeni_fiyat > cari_LIMIT - cari_BAKIYE Then
                        Using OtomatikMesaj
                            OtomatikMesaj.ekran_mesaji = "risklimitiasildi"
                            OtomatikMesaj.ShowDialog()
                            reader.Close()
                            Exit Sub
                        End Using
                    End If

                End If

                Dim urun As New satir
                urun.STOKID = (reader("ID").ToString)
                urun.BARKOD = _Barkod

                Dim stok_miktar As Double = 1


                ' "3*" reads as three items. "2*D" splits into count 2 and a doubled unit price,
                ' with "{ D }" put before the name. "2*3" gives count 2 and a tripled price. In
                ' "*D" the empty count raises an error, which is cleared and replaced by 1.
                If InStr(adetbtn.Text, "*") > 0 Then

                    If IsNumeric(adetbtn.Text.Replace("*", " ")) Then
                        urunAdet = adetbtn.Text.Replace("*", "")
                        ilk = ""
                    ElseIf adetbtn.Text.Trim = "" Or adetbtn.Text.Trim = "0" Or adetbtn.Text.Trim = "*" Or adetbtn.Text.Trim = "." Then
                        urunAdet = "1"
                        ilk = ""
                    Else


                        stmps = Split(adetbtn.Text, "*")
                        urunAdet = stmps(0)
                        If stmps(0).Trim = "" Then
                            urunAdet = 1
                            Err.Clear()
                        End If


                        ilk = "{ " & stmps(1) & " }"

                        If stmps(1).Trim = "D" Then
                            stok_miktar = 2
                        ElseIf IsNumeric(stmps(1).Trim) Then
                            stok_miktar = stmps(1)
                        Else
                            stok_miktar = 1
                        End If
                    End If

                ElseIf adetbtn.Text.Trim.Length > 0 Then

                    If IsNumeric(adetbtn.Text) Then

                        urunAdet = adetbtn.Text.Trim
                        ilk = ""
                    Else
                        ilk = ""
                        urunAdet = 1
                    End If

                Else
                    ilk = ""
                    urunAdet = 1
                End If

                ' The typed count is multiplied by the scale quantity, so 3 packs of a 1.25 label
                ' give 3.75. Any error raised up to this point is logged and the scan ends before
                ' a line is added.
                urunAdet = urunAdet * miktar_
                If Err.Number <> 0 Then
                    Dim wrtesw As New Errorr
                    wrtesw.WriteLog(Me.Name & "_barkoddan_ara" & Err.Description, "")
                    reader.Close()
                    Exit Sub
                End If

                urun.ADI = adinin_basina_ek & ilk & reader("ADI").ToString
                urun.CARPAN = reader("CARPAN").ToString
                urun.YON = -1

                urun.MIKTAR = urunAdet


                ' Scanning the same barcode again adds to its stored total, and urunAdet becomes
                ' that receipt-wide total. After the loop, promasyon_bak receives this total, not
                ' just the latest scan.
                If fis_barkod_sayi.ContainsKey(_Barkod) Then
                    urunAdet += fis_barkod_sayi(_Barkod).ToString
                    fis_barkod_sayi.Remove(_Barkod)
                    fis_barkod_sayi.Add(_Barkod, urunAdet)
                Else
                    fis_barkod_sayi.Add(_Barkod, urunAdet)
                End If


                ' The line's price is the unit price times the multiplier taken from
                ' "count*multiplier".
                urun.FIYAT = (stok_miktar * yeni_fiyat)
                urun.KDV = reader("KDV").ToString
                urun.INDIRIM = reader("INDIRIM").ToString
                urun.PUAN = reader("PUAN").ToString
                urun.DURUM = 0
                urun.DEPARTMANID = reader("DEPID").ToString
                urun.YAZICI = reader("YAZICI").ToString
                urun.YAZILDI = 0
                urun.PersonelID_Al = PERSONEL_ID_AL
                urun.Location = New Point(0, 0)
                ' With no chair chosen, the line goes to chair 1.
                If hangiSandalyeBTN.Text.Trim <> "" Then
                    urun.SANDALYE = hangiSandalyeBTN.Text.Trim
                Else
                    urun.SANDALYE = 1


                End If
                ' AutoScrollPosition is negative while the panel is scrolled, so adding it places
                ' the new control at the panel's logical origin, not at the visible top.
                urun.Location = New Point(0 + urunlerPaneli.AutoScrollPosition.X, 0 + urunlerPaneli.AutoScrollPosition.Y)

                ' When the panel already holds three controls, the line is added only if
                ' bl.deger_ver equals bl.emexyap(_CpuId); otherwise the scan ends here.
                If urunlerPaneli.Controls.Count = 3 Then
                    If bl.deger_ver = bl.emexyap(_CpuId) Then
                        urunlerPaneli.Controls.Add(urun)

                    Else
                        Exit Sub
                    End If
                Else
                    urunlerPaneli.Controls.Add(urun)

                End If

                ' Each new line hands focus back to adet when it is pressed, so the scanner keeps
                ' typing into the entry box.
                AddHandler urun.MouseDown, AddressOf Move_MouseDown

                ' In restaurant mode, the product's notes and then its selectable menu items are
                ' offered in dialogs, and the choice is written into EKADI.
                If RESTORANTMI = True Then

                    Dim Sqlstrx As String = "SELECT YEMEKNOTLARI.ID,YEMEKNOTLARI.ADI, YEMEKNOTLARI.EKFIYAT FROM STOKNOT LEFT OUTER JOIN YEMEKNOTLARI ON STOKNOT.NOTID = YEMEKNOTLARI.ID WHERE STOKNOT.STOKID = " & urun.STOKID.ToString

                    Dim reader2 As SqlClient.SqlDataReader = dal.data_redaer(Sqlstrx)

                    '###############URUN SECIMLERIYAP
                    If reader2.HasRows Then

                        Dim sval2 As String
                        Using notSecim As New urunNotuSec()

                            notSecim.rs = reader2
                            If notSecim.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                                sval2 = notSecim.deger.ToString
                            Else
                                sval2 = ""
                            End If

                        End Using

                        If sval2 <> "" Then

                            stmps = Split(sval2, "/*")
                            For si = 0 To UBound(stmps)
                                ' The "{" appended to the text guarantees a second part.
                                ' "Ketchup{2.5}" becomes "Ketchup" and "2.5", while "Ketchup"
                                ' alone leaves an empty price after "~".
                                Dim fyt = Split(stmps(si).ToString & "{", "{")
                                urun.EKADI = fyt(0) & "                           " & ("~") & fyt(1).ToString.Replace("}", "").Trim
                            Next

                        End If

                    End If
                    reader2.Close()

                    ' A menu choice comes back as "name{price}~barcode", and its barcode is kept
                    ' in SECIMBARKODU.
                    Dim Sqlstrs As String = "SELECT STOK.ADI,MENU.BARKOD,MENU.FIYAT  FROM MENU LEFT OUTER JOIN STOK ON MENU.STOKID = STOK.ID WHERE   MENU.USTSTOKID = " & urun.STOKID.ToString & " AND MENU.SECILIR = 1"
                    reader2 = dal.data_redaer(Sqlstrs)


                    Dim sval As String
                    If reader2.HasRows Then


                        Using urunsec As New urunSecimleri()
                            urunsec.rs = reader2

                            If urunsec.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                                sval = urunsec.deger.ToString
                            Else
                                sval = ""
                            End If
                        End Using

                        If sval <> "" Then
                            stmps = Split(sval, "~")
                            Dim fyt = Split(stmps(0).ToString & "{", "{")
                            urun.EKADI = fyt(0) & "                           " & ("~") & fyt(1).ToString.Replace("}", "").Trim
                            urun.SECIMBARKODU = stmps(1)
                        End If


                    End If
                    reader2.Close()

                End If

                ' The running totals grow by this line only. toplam_al rebuilds them from scratch
                ' after promotion lines change.
                D_urunler_toplam += urun.TOPLAM
                _urunIndirimleri += urun._INDIRIMHESAP

                alt_toplam_Al()


                ' The customer display gets 40 characters: the name in 12, the price right-aligned
                ' in 8, the remaining text in 12 and the total in 8. The serial port is preferred
                ' over a second screen.
                If portlar.Contains("COM6") Then


                    yazi = Mid(urun.ADI.ToString, 1, 12).PadRight(12, " ")
                    yazi &= Mid(_yuvarla(urun.FIYAT), 1, 8).PadLeft(8, " ")
                    yazi &= kalan.Text.PadRight(12, " ")
                    yazi &= Mid(urunler_kalan_toplam.Text, 1, 8).PadLeft(8, " ") & vbNewLine
                    SendSerialData(yazi)
                ElseIf Screen.AllScreens.Count > 1 Then
                    yazi = Mid(urun.ADI.ToString, 1, 12).PadRight(12, " ")
                    yazi &= Mid(_yuvarla(urun.FIYAT), 1, 8).PadLeft(8, " ")
                    yazi &= kalan.Text.PadRight(12, " ")
                    yazi &= Mid(urunler_kalan_toplam.Text, 1, 8).PadLeft(8, " ")
                    musteriekrani.bilgi_al(yazi)

                End If


            End While

            ' Promotions run once per scan, with the last row's accumulated quantity.
            If prm_durum Then
                promasyon_bak(urunAdet, _Barkod)
            End If

            urunlerPaneli.ResumeLayout(True)

            ' A Y position far past the content makes the panel scroll to its end, where the
            ' newest lines are.
            urunlerPaneli.AutoScrollPosition = New Point(Math.Abs(urunlerPaneli.AutoScrollPosition.X), 15000)
        Else
            ' For an unknown code of 8 or 13 characters, the stock form opens with the code filled
            ' in.
            Beep()
            If gelen_barkod.Length = 8 Or gelen_barkod.Length = 13 Then
                Using stokFRM
                    stokFRM.dis_barkod = gelen_barkod
                    stokFRM.ShowDialog()
                End Using

            End If

        End If
        reader.Close()

        ' The count entry is cleared after every completed scan, so a multiplier applies to one
        ' scan only.
        adetbtn.Text = ""
        adet.Text = ""
        adet.Tag = ""

        If Err.Number <> 0 Then
            Dim wrtesw As New Errorr
            wrtesw.WriteLog(Me.Name & "_barkoddan_ara" & Err.Description, "")
        End If
        Err.Clear()
    End Sub

    ''' <summary>
    ''' The port is opened for each message and closed again. Turkcelestir converts the text before
    ''' it is written, and any failure only shows a message.
    ''' </summary>
    Private Sub SendSerialData(ByVal data As String)
        Try


            Using com As IO.Ports.SerialPort = My.Computer.Ports.OpenSerialPort("COM6")
                'Send your command to the serial port
                data = Turkcelestir(data)
                com.WriteLine(data)
            End Using
        Catch ex As Exception

            Using OtomatikMesaj
                OtomatikMesaj.ekran_mesaji = "com6bulunamadi"
                OtomatikMesaj.ShowDialog()
            End Using

        End Try

    End Sub

    ''' <summary>
    ''' Two passes run. Quantity promotions whose TIP matches the text for "promasyon_1" add a bonus
    ''' line for each full multiple of KACADETE. Then all "**" lines are removed, totals are
    ''' rebuilt, and total-based promotions are applied again.
    ''' </summary>
    Private Sub promasyon_bak(ByVal mktr As Double, ByVal barkod As String)
        On Error Resume Next

        Dim dal As New DAL
        Dim toplam_miktar As Double = 0
        Dim kacadete As Double = 0
        ' The subtotal discount is reset so that only promotions still met by the new total set
        ' it.
        _altPromasyon_Indirimi = 0
        Dim promo As String = dil_Sec.MsgBox_Mesaj(Me, "promasyon_1")


        Dim sqlstr As String = "SELECT TIPDEGER, KACADETE, BARKOD, FIYAT FROM PROMASYON WHERE TIPDEGER='" & barkod.Replace("'", "''") & "' AND TIP = '" & promo & "'"

        Dim reader As SqlClient.SqlDataReader = dal.data_redaer(sqlstr)
        If reader.HasRows Then

            While reader.Read

                ' The loop bound is fixed when the loop starts, and "\" divides to a whole number:
                ' 7 units with KACADETE 3 give two bonus lines. The stored remainder drops by 3
                ' each time, to 4 and then 1, or one more when the bonus is the trigger barcode
                ' itself.
                If mktr >= CDbl(reader("KACADETE").ToString) Then

                    For X = 1 To mktr \ CDbl(reader("KACADETE").ToString)
                        fis_barkod_sayi.Remove(barkod)
                        fis_barkod_sayi.Remove(reader("BARKOD").ToString)

                        If barkod.ToString = reader("BARKOD").ToString Then
                            fis_barkod_sayi.Add(barkod, mktr - CDbl(reader("KACADETE").ToString) + 1)
                        Else
                            fis_barkod_sayi.Add(barkod, mktr - CDbl(reader("KACADETE").ToString))
                        End If

                        mktr = mktr - CDbl(reader("KACADETE").ToString)

                        ' The count typed for the product is not the bonus line's.
                        adetbtn.Text = ""
                        ' Passing True here lets the bonus barcode check its own promotions
                        ' recursively. Its line is marked "*", so it stays when the total
                        ' promotions' "**" lines are removed below.
                        Barkoddan_ara(reader("BARKOD").ToString, CDbl(reader("FIYAT").ToString), "*", True)

                    Next
                End If

            End While
        End If

        ' Runs backwards because Dispose removes the control from the collection. Every total
        ' promotion line (name starting with "**") is removed before totals are rebuilt.
        For k = urunlerPaneli.Controls.Count - 1 To 0 Step -1

            ' A control that is not a satir gives Nothing, and the error from reading its name is
            ' skipped by Resume Next.
            Dim urn As satir = TryCast(urunlerPaneli.Controls(k), satir)
            If urn.ADI.ToString.Substring(0, 2) = "**" Then
                urn.Dispose()
            End If
        Next

        toplam_al()


        '----------------------------------------------------------------------------------------------
        promo = dil_Sec.MsgBox_Mesaj(Me, "promasyon_0")

        ' Total promotions are rows whose TIPDEGER threshold is at most the current total, with
        ' TIP matching the text for "promasyon_0".
        sqlstr = "SELECT TIPDEGER, KACADETE, BARKOD, FIYAT FROM PROMASYON WHERE CONVERT(float, TIPDEGER)<=" & D_urunler_toplam & " AND TIP = '" & promo & "'"
        reader.Close()
        reader = dal.data_redaer(sqlstr)

        If reader.HasRows Then
            While reader.Read

                toplam_miktar = D_urunler_toplam.ToString
                kacadete = reader("TIPDEGER").ToString
                If toplam_miktar >= kacadete Then

                    If reader("BARKOD").ToString.Trim <> "" Then

                        ' A bonus line is added as many whole times as the total covers the
                        ' threshold: 250 over a threshold of 100 adds 2. False stops these lines
                        ' from checking promotions again.
                        adetbtn.Text = toplam_miktar \ kacadete
                        Barkoddan_ara(reader("BARKOD").ToString, CDbl(reader("FIYAT").ToString), "**", False)
                    Else
                        ' Without a bonus barcode, FIYAT becomes the subtotal discount, and a
                        ' later qualifying row replaces an earlier one.
                        _altPromasyon_Indirimi = reader("FIYAT").ToString
                        alt_toplam_Al()

                    End If
                End If
            End While
        End If
        reader.Close()

        If Err.Number <> 0 Then
            Dim wrtesw As New Errorr
            wrtesw.WriteLog(Me.Name & "_promasyon_bak" & Err.Description, "")
        End If
        adet.Focus()
        Err.Clear()
    End Sub

    ''' <summary>
    ''' Sums the line total and discount of every satir on the panel, rounding after each step. This
    ''' is the rebuild used after lines are removed.
    ''' </summary>
    Private Sub toplam_al()
        On Error Resume Next
        _urunIndirimleri = 0
        D_urunler_toplam = 0

        For Each ctrl As Control In urunlerPaneli.Controls
            Dim urun As New satir
            ' Assigning a control that is not a satir raises an error that Resume Next skips, and
            ' the type check below leaves it out of the sums.
            urun = ctrl
            If TypeOf ctrl Is satir Then
                D_urunler_toplam = _yuvarla(D_urunler_toplam + urun.TOPLAM)
                _urunIndirimleri = _yuvarla(_urunIndirimleri + urun._INDIRIMHESAP)
            End If
        Next

        alt_toplam_Al()

        If Err.Number <> 0 Then
            Dim wrtesw As New Errorr
            wrtesw.WriteLog(Me.Name & "_toplam_al" & Err.Description, "")
        End If
        adet.Focus()
        Err.Clear()
    End Sub

    ''' <summary>
    ''' A press on a freshly scanned line. The line selects itself on Click (satir.secim_yap), so
    ''' this only hands the focus back to adet for the scanner.
    ''' </summary>
    Private Sub Move_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        adet.Focus()
    End Sub

End Class
