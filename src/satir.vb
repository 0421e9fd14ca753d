''' <summary>
''' A WinForms user control that represents one line of an order: it keeps the item's data in
''' private fields and mirrors price, quantity, name and status into its labels whenever the
''' matching property is set. Islem applies menu actions (increase, decrease, ikram, iade, iptal,
''' price change) and always ends by recomputing _TUTAR as _FIYAT times _MIKTAR. Deger_ver packs the
''' fields into a "00*00"-delimited string and unpacks them again, and the two hasTableVer functions
''' produce keyed Hashtables with a few extra fields. Selection is toggled by clicks on any part of
''' the row, and the parent's Tag holds the number of selected rows. EKADI adds extra-item labels
''' and their prices to a running total that TOPLAM adds to the line amount.
''' </summary>
Public Class satir
    Private _STOKID As Integer
    Private _BARKOD As String = ""
    Private _ADI As String = ""
    ''' <summary>
    ''' Defaults to 1 until Deger_ver or the CARPAN setter replaces it.
    ''' </summary>
    Private _CARPAN As Integer = 1
    ''' <summary>
    ''' Defaults to -1 until Deger_ver or the YON setter replaces it.
    ''' </summary>
    Private _YON As Integer = -1
    Private _MIKTAR As Double = 1
    Private _FIYAT As Decimal
    Private _TUTAR As Decimal
    Private _KDV As Integer = 8
    Private _INDIRIM As String = ""
    ''' <summary>
    ''' Public and recomputed only by the INDIRIM setter, from the value of FIYAT at that moment.
    ''' </summary>
    Public _INDIRIMHESAP As Decimal
    Private _PUAN As Integer
    Private _DURUM As Integer
    Private _DEPARTMANID As Integer
    Private _YAZICI As String = ""
    Private _YAZILDI As Integer = 0
    Private _ASILFIYAT As Decimal
    ''' <summary>
    ''' Grows by the price of each extra entry that the EKADI setter receives while RESTORANTMI is
    ''' true; it is never reset here.
    ''' </summary>
    Private _EKFIYATTOPLAMI As Decimal
    ''' <summary>
    ''' Caret-joined list of every value given to EKADI, in the order they were received.
    ''' </summary>
    Private _URUN_EK As String = ""
    ''' <summary>
    ''' Vertical offset in ekpanel for the next extra-item label; it starts at 0 and each extra
    ''' entry adds 19.
    ''' </summary>
    Private y As Integer = 0
    ''' <summary>
    ''' Scratch array shared by Deger_ver (split fields) and EKADI (name and price of one entry), so
    ''' its contents depend on whichever ran last.
    ''' </summary>
    Private dizi() As String
    Private diziEk() As String
    ''' <summary>
    ''' Toggled by secim_yap and read by sec_ture; the parent's Tag count rises and falls with it.
    ''' </summary>
    Public secim As Boolean
    ''' <summary>
    ''' Typed Object, so it keeps whatever value is assigned and is written unchanged into the
    ''' string and Hashtable outputs.
    ''' </summary>
    Private _PersonelID_Al As Object
    Private _ODENDI As Integer
    Private _SECIMBARKODU As String = ""
    Private _SANDALYE As Integer

    ''' <summary>
    ''' The setter colors the name, amount and quantity labels; 2 to 10 each get their own color and
    ''' 11 to 19 repeat the same sequence (11 matches 2, 19 matches 10). Any other value, including
    ''' 0, 1 and 20 or more, stores the number but leaves the current colors as they are.
    ''' </summary>
    Public Property SANDALYE()
        Get
            Return _SANDALYE
        End Get
        Set(value)
            _SANDALYE = value

            Select Case _SANDALYE
                Case 2
                    adiTEXT.ForeColor = Color.Red
                    tutarTEXT.ForeColor = Color.Red
                    adetTEXT.ForeColor = Color.Red
                Case 3
                    adiTEXT.ForeColor = Color.Green
                    tutarTEXT.ForeColor = Color.Green
                    adetTEXT.ForeColor = Color.Green
                Case 4
                    adiTEXT.ForeColor = Color.Blue
                    tutarTEXT.ForeColor = Color.Blue
                    adetTEXT.ForeColor = Color.Blue
                Case 5
                    adiTEXT.ForeColor = Color.Brown
                    tutarTEXT.ForeColor = Color.Brown
                    adetTEXT.ForeColor = Color.Brown
                Case 6
                    adiTEXT.ForeColor = Color.Indigo
                    tutarTEXT.ForeColor = Color.Indigo
                    adetTEXT.ForeColor = Color.Indigo
                Case 7
                    adiTEXT.ForeColor = Color.DarkOrange
                    tutarTEXT.ForeColor = Color.DarkOrange
                    adetTEXT.ForeColor = Color.DarkOrange
                Case 8
                    adiTEXT.ForeColor = Color.DarkViolet
                    tutarTEXT.ForeColor = Color.DarkViolet
                    adetTEXT.ForeColor = Color.DarkViolet
                Case 9
                    adiTEXT.ForeColor = Color.DarkSlateGray
                    tutarTEXT.ForeColor = Color.DarkSlateGray
                    adetTEXT.ForeColor = Color.DarkSlateGray
                Case 10
                    adiTEXT.ForeColor = Color.DarkTurquoise
                    tutarTEXT.ForeColor = Color.DarkTurquoise
                    adetTEXT.ForeColor = Color.DarkTurquoise
                Case 11
                    adiTEXT.ForeColor = Color.Red
                    tutarTEXT.ForeColor = Color.Red
                    adetTEXT.ForeColor = Color.Red
                Case 12
                    adiTEXT.ForeColor = Color.Green
                    tutarTEXT.ForeColor = Color.Green
                    adetTEXT.ForeColor = Color.Green
                Case 13
                    adiTEXT.ForeColor = Color.Blue
                    tutarTEXT.ForeColor = Color.Blue
                    adetTEXT.ForeColor = Color.Blue
                Case 14
                    adiTEXT.ForeColor = Color.Brown
                    tutarTEXT.ForeColor = Color.Brown
                    adetTEXT.ForeColor = Color.Brown
                Case 15
                    adiTEXT.ForeColor = Color.Indigo
                    tutarTEXT.ForeColor = Color.Indigo
                    adetTEXT.ForeColor = Color.Indigo
                Case 16
                    adiTEXT.ForeColor = Color.DarkOrange
                    tutarTEXT.ForeColor = Color.DarkOrange
                    adetTEXT.ForeColor = Color.DarkOrange
                Case 17
                    adiTEXT.ForeColor = Color.DarkViolet
                    tutarTEXT.ForeColor = Color.DarkViolet
                    adetTEXT.ForeColor = Color.DarkViolet
                Case 18
                    adiTEXT.ForeColor = Color.DarkSlateGray
                    tutarTEXT.ForeColor = Color.DarkSlateGray
                    adetTEXT.ForeColor = Color.DarkSlateGray
                Case 19
                    adiTEXT.ForeColor = Color.DarkTurquoise
                    tutarTEXT.ForeColor = Color.DarkTurquoise
                    adetTEXT.ForeColor = Color.DarkTurquoise
            End Select

        End Set
    End Property

    Public Property SECIMBARKODU() 'Urune sipariş verilen yerin barkodu aslı_6.5
        Get
            Return _SECIMBARKODU
        End Get
        Set(value)
            _SECIMBARKODU = value
        End Set
    End Property

    Public Property ODENDI() 'Urün siparişleri göndereceği zaman ödenmiş ise göndereceği bilgi
        Get
            Return _ODENDI
        End Get
        Set(value)
            _ODENDI = value
            ' 0 shows the amount in bold; any other value strikes it through, and secim_yap then
            ' ignores clicks on the row.
            If _ODENDI = 0 Then
                tutarTEXT.Font = New Font("Arial", 11, FontStyle.Bold)
            Else
                tutarTEXT.Font = New Font("Arial", 11, FontStyle.Strikeout)
            End If

        End Set
    End Property

    ''' <summary>
    ''' Sends the row to Ekle with the "adisyon" tag on every call; no flag stops repeated calls.
    ''' </summary>
    Public Sub YAZ_adisyon(ByVal Y As dosya)
        Y.Ekle(Me, "adisyon")
    End Sub

    ''' <summary>
    ''' YAZILDI is set to 1 before Ekle_Mutfak runs, so later calls do nothing; the setter also
    ''' switches the status label to its "yazildi" text.
    ''' </summary>
    Public Sub YAZ_mutfak(ByVal Y As dosya)
        If YAZILDI = 0 Then
            YAZILDI = 1
            Y.Ekle_Mutfak(Me, "")
        End If
    End Sub

    ''' <summary>
    ''' Only rows already sent (YAZILDI = 1) produce an "iptal" entry, and the flag stays at 1.
    ''' </summary>
    Public Sub YAZ_mutfak_Iptal(ByVal Y As dosya)
        If YAZILDI = 1 Then
            Y.Ekle_Mutfak(Me, "iptal")
        End If
    End Sub

    ''' <summary>
    ''' Uses the same guard as YAZ_mutfak_Iptal but passes an empty tag, which is the tag YAZ_mutfak
    ''' uses.
    ''' </summary>
    Public Sub YAZ_mutfak_Iptal_urun(ByVal Y As dosya)
        If YAZILDI = 1 Then
            Y.Ekle_Mutfak(Me, "")
        End If
    End Sub

    Public Property PersonelID_Al() 'Siparisleri kontrol edebilmek icin
        Get
            Return _PersonelID_Al
        End Get
        Set(value)
            _PersonelID_Al = value
        End Set
    End Property

    ''' <summary>
    ''' islem 0 appends the fields to Deger, each preceded by "00*00"; any other value splits Deger
    ''' and assigns the parts through the property setters. Index 0 holds whatever came before the
    ''' first delimiter, so the fields start at 1. For example, Deger "" with _STOKID 5 starts
    ''' "00*005...", which splits into "" and "5". The order of assignments matters: BARKOD comes
    ''' before MIKTAR, whose display depends on it; FIYAT comes before INDIRIM, which is calculated
    ''' from it; and ASILFIYAT comes after FIYAT, whose setter overwrites it.
    ''' </summary>
    Public Function Deger_ver(ByVal Deger As String, ByVal islem As Integer) As String
        'YENİ SİPARİŞ NAKLETME
        If islem = 0 Then
            Deger = Deger & "00*00" & _STOKID
            Deger = Deger & "00*00" & _BARKOD
            Deger = Deger & "00*00" & _CARPAN
            Deger = Deger & "00*00" & _ADI
            Deger = Deger & "00*00" & _YON
            Deger = Deger & "00*00" & _MIKTAR
            Deger = Deger & "00*00" & _FIYAT
            Deger = Deger & "00*00" & _KDV
            Deger = Deger & "00*00" & _INDIRIM
            Deger = Deger & "00*00" & _PUAN
            Deger = Deger & "00*00" & _DURUM
            Deger = Deger & "00*00" & _DEPARTMANID
            Deger = Deger & "00*00" & _YAZICI
            Deger = Deger & "00*00" & _YAZILDI
            Deger = Deger & "00*00" & _ASILFIYAT
            Deger = Deger & "00*00" & _PersonelID_Al
            Deger = Deger & "00*00" & _SECIMBARKODU
            Return Deger
        Else
            ' A string with fewer than 17 delimiters throws IndexOutOfRangeException below, and a
            ' non-numeric part for a numeric field throws InvalidCastException in the setter.
            dizi = Split(Deger, "00*00")
            STOKID = dizi(1)
            BARKOD = dizi(2)
            CARPAN = dizi(3)
            ADI = dizi(4)
            YON = dizi(5)
            MIKTAR = dizi(6)
            FIYAT = dizi(7)
            KDV = dizi(8)
            INDIRIM = dizi(9)
            PUAN = dizi(10)
            DURUM = dizi(11)
            DEPARTMANID = dizi(12)
            YAZICI = dizi(13)
            YAZILDI = dizi(14)
            ASILFIYAT = dizi(15)
            PersonelID_Al = dizi(16)
            SECIMBARKODU = dizi(17)
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Keys are fixed and distinct, so Add never meets a duplicate. FISID is the literal
    ''' "FOREGEN_KEY", ID is empty and IS is "KAYIT". The table also carries TUTAR, EKFIYATTOPLAMI,
    ''' URUNEK, ODENDI and SANDALYE, which Deger_ver does not include.
    ''' </summary>
    Public Function hasTableVer(ByVal Tablo As String) As Hashtable

        Dim table As New Hashtable
        table.Add("ID", "")
        table.Add("TABLO", Tablo)
        table.Add("FISID", "FOREGEN_KEY")
        table.Add("STOKID", _STOKID)
        table.Add("BARKOD", _BARKOD)
        table.Add("CARPAN", _CARPAN)
        table.Add("ADI", _ADI)
        table.Add("YON", _YON)
        table.Add("MIKTAR", _MIKTAR)
        table.Add("FIYAT", _FIYAT)
        table.Add("TUTAR", _TUTAR)
        table.Add("KDV", _KDV)
        table.Add("INDIRIM", _INDIRIM)
        table.Add("PUAN", _PUAN)
        table.Add("DURUM", _DURUM)
        table.Add("DEPARTMANID", _DEPARTMANID)
        table.Add("YAZICI", _YAZICI)
        table.Add("YAZILDI", _YAZILDI)
        table.Add("ASILFIYAT", _ASILFIYAT)
        table.Add("EKFIYATTOPLAMI", _EKFIYATTOPLAMI)
        table.Add("URUNEK", _URUN_EK)
        table.Add("PERSONELID", _PersonelID_Al)
        table.Add("SECILEN", _SECIMBARKODU)
        table.Add("ODENDI", _ODENDI)
        table.Add("SANDALYE", _SANDALYE)
        table.Add("IS", "KAYIT")
        Return table

    End Function
    ''' <summary>
    ''' Identical to hasTableVer except that FISID takes the supplied GECICI_ID.
    ''' </summary>
    Public Function hasTableVer_Terminal(ByVal Tablo As String, ByVal GECICI_ID As Integer) As Hashtable

        Dim table As New Hashtable
        table.Add("ID", "")
        table.Add("TABLO", Tablo)
        table.Add("FISID", GECICI_ID)
        table.Add("STOKID", _STOKID)
        table.Add("BARKOD", _BARKOD)
        table.Add("CARPAN", _CARPAN)
        table.Add("ADI", _ADI)
        table.Add("YON", _YON)
        table.Add("MIKTAR", _MIKTAR)
        table.Add("FIYAT", _FIYAT)
        table.Add("TUTAR", _TUTAR)
        table.Add("KDV", _KDV)
        table.Add("INDIRIM", _INDIRIM)
        table.Add("PUAN", _PUAN)
        table.Add("DURUM", _DURUM)
        table.Add("DEPARTMANID", _DEPARTMANID)
        table.Add("YAZICI", _YAZICI)
        table.Add("YAZILDI", _YAZILDI)
        table.Add("ASILFIYAT", _ASILFIYAT)
        table.Add("EKFIYATTOPLAMI", _EKFIYATTOPLAMI)
        table.Add("URUNEK", _URUN_EK)
        table.Add("PERSONELID", _PersonelID_Al)
        table.Add("SECILEN", _SECIMBARKODU)
        table.Add("ODENDI", _ODENDI)
        table.Add("SANDALYE", _SANDALYE)
        table.Add("IS", "KAYIT")
        Return table

    End Function
    ''' <summary>
    ''' TUR is compared exactly, and at most one branch matches. Every call, even with an unknown
    ''' TUR, recomputes _TUTAR and refreshes the amount and quantity labels.
    ''' </summary>
    Public Sub Islem(ByVal TUR As String, Optional ByVal FiyatX As Double = 0)
        'ADİSYON SECİLİNCE MENU İCERİSİNDEKİ FONKSİYONLARI BURADA ETKİN OLUYOR
        If TUR = "Artır" Then _MIKTAR += 1
        ' The quantity never drops below 1 this way; at 1, "Azalt" leaves it at 1.
        If TUR = "Azalt" Then If _MIKTAR > 1 Then _MIKTAR -= 1
        If TUR = "İkram" Then
            ' Acts as a toggle keyed on the marker in the name: the first call appends it and
            ' zeroes the price, and the second call removes it and restores _ASILFIYAT.
            If InStr(_ADI, "{İKRAM}") = 0 Then
                _ADI = _ADI & "{İKRAM}"
                _FIYAT = 0
                adiTEXT.Text = _ADI
                _DURUM = 1
            Else
                _ADI = _ADI.Replace("{İKRAM}", "")
                _FIYAT = _ASILFIYAT
                adiTEXT.Text = _ADI
                _DURUM = 0
            End If


        End If
        If TUR = "İade" Then
            ' For example, 3 becomes -3 with DURUM 2, and a second call gives back 3 with DURUM 0.
            _MIKTAR = -1 * _MIKTAR
            If _MIKTAR > 0 Then
                _DURUM = 0
            Else
                _DURUM = 2
            End If
        End If

        If TUR = "İptal" Then
            If InStr(_ADI, "{İPTAL}") = 0 Then
                _ADI = _ADI & "{İPTAL}"
                _FIYAT = 0
                adiTEXT.Text = _ADI
                _DURUM = 3
                ' Processes pending window messages so the changed label can repaint before the
                ' method continues.
                Application.DoEvents()
            Else
                _ADI = _ADI.Replace("{İPTAL}", "")
                _FIYAT = _ASILFIYAT
                adiTEXT.Text = _ADI
                _DURUM = 0
            End If


        End If
        If TUR = "FiyatDeğiş" Then
            ' A positive FiyatX changes only _FIYAT and leaves _ASILFIYAT alone, unlike the FIYAT
            ' setter. Zero or a negative value restores _ASILFIYAT.
            If FiyatX > 0 Then
                If IsNumeric(FiyatX) Then _FIYAT = FiyatX
            Else
                _FIYAT = _ASILFIYAT
            End If
        End If
        ' For example, _FIYAT 12.5 and _MIKTAR 3 give _TUTAR 37.5, which is formatted by _yuvarla
        ' for display; a negative quantity after iade gives a negative amount.
        _TUTAR = _FIYAT * _MIKTAR
        tutarTEXT.Text = _yuvarla(_TUTAR.ToString)
        adetTEXT.Text = _MIKTAR

    End Sub

    ''' <summary>
    ''' Returns 0 whenever _TUTAR is 0, as for ikram or iptal rows, so their extras are dropped too.
    ''' Otherwise it adds _EKFIYATTOPLAMI once, without multiplying by _MIKTAR: _TUTAR 20 with
    ''' extras 3.5 gives 23.5.
    ''' </summary>
    Public ReadOnly Property TOPLAM()
        Get

            If _TUTAR <> 0 Then
                Return _TUTAR + _EKFIYATTOPLAMI
            Else
                Return 0
            End If
        End Get
    End Property

    ''' <summary>
    ''' Each value may hold several "^"-separated entries in the form name~price, and the getter
    ''' returns everything received so far. Labels and prices are added only when RESTORANTMI is
    ''' true; otherwise the text is stored and nothing else changes.
    ''' </summary>
    Public Property EKADI()
        Get
            Return _URUN_EK
        End Get
        Set(value)
            If _URUN_EK = "" Then
                _URUN_EK = value
            Else
                _URUN_EK = _URUN_EK & "^" & value
            End If

            ' Ek malzeme için ekran ayarlamaları 6.0
            If RESTORANTMI Then
                diziEk = Split(value, "^")
                For xz = 0 To UBound(diziEk)
                    If diziEk(xz) <> "" Then
                        ' Appending "~" makes sure index 1 exists: "Cheese~1.5" becomes
                        ' "Cheese~1.5~", which splits into "Cheese", "1.5" and "", while "Sauce"
                        ' yields "Sauce" and an empty price.
                        dizi = Split(diziEk(xz) & "~", "~")
                        ' The control grows by 20 pixels per entry while the panel offset grows by
                        ' 19.
                        Me.Height = Me.Height + 20
                        Dim Yazi As New Label
                        Yazi.Location = New Point(0, y - 2)
                        Yazi.Text = dizi(0)
                        Yazi.ForeColor = Color.Red
                        Yazi.Font = New Font("Arial", 8, FontStyle.Regular)
                        Yazi.Height = 17
                        ekpanel.Controls.Add(Yazi)
                        Yazi.Visible = True
                        ' Clicking an extra-item label toggles the selection like a click anywhere
                        ' else on the row.
                        AddHandler Yazi.Click, AddressOf secim_yap

                        Dim adet As New Label
                        adet.Location = New Point(200, y - 2)
                        adet.Text = dizi(1).ToString
                        ' A blank price counts as 0 in the total, but the label was already given
                        ' the blank text; a non-numeric price throws when it is converted to
                        ' Decimal in the next line.
                        If dizi(1).Trim.Trim = "" Then dizi(1) = 0
                        _EKFIYATTOPLAMI += dizi(1)
                        adet.ForeColor = Color.Red
                        adet.Font = New Font("Arial", 9, FontStyle.Regular)
                        ekpanel.Controls.Add(adet)
                        adet.Visible = True
                        AddHandler adet.Click, AddressOf secim_yap
                        y = y + 19
                        ekpanel.Height = y - 2
                    End If
                Next
                ' Keeps the border one pixel shorter than the grown control.
                cerceve.Height = Me.Height - 1
            End If 'Ek malzeme için ekran ayarlamaları 6.0

        End Set
    End Property

    Public Property ASILFIYAT()
        Get
            Return _ASILFIYAT
        End Get
        Set(value)
            _ASILFIYAT = value
        End Set
    End Property

    ''' <summary>
    ''' The status label text comes from dil_Sec.MsgBox_Mesaj: "bekliyor" in red for 0, and
    ''' "yazildi" in gray for any other value.
    ''' </summary>
    Public Property YAZILDI()
        Get
            Return _YAZILDI
        End Get
        Set(value)
            _YAZILDI = value
            If _YAZILDI = 0 Then
                drm.Text = dil_Sec.MsgBox_Mesaj(satisEkrani, "bekliyor")
                drm.ForeColor = Color.Red
            Else
                drm.Text = dil_Sec.MsgBox_Mesaj(satisEkrani, "yazildi")
                drm.ForeColor = Color.Gray
            End If
        End Set
    End Property

    Public Property YAZICI()
        Get
            Return _YAZICI
        End Get
        Set(value)
            _YAZICI = value
        End Set
    End Property

    Public Property DEPARTMANID()
        Get
            Return _DEPARTMANID
        End Get
        Set(value)
            _DEPARTMANID = value
        End Set
    End Property

    Public Property DURUM()
        Get
            Return _DURUM
        End Get
        Set(value)
            _DURUM = value
        End Set
    End Property

    Public Property PUAN()
        Get
            Return _PUAN
        End Get
        Set(value)
            _PUAN = value
        End Set
    End Property

    ''' <summary>
    ''' Each numeric part is taken as a percentage of the current FIYAT, and a "+" adds the parts
    ''' together. For example, FIYAT 50 and "10+5" give 5 + 2.5 = 7.5. Non-numeric parts are
    ''' skipped. An empty value keeps the old _INDIRIMHESAP, and later price changes do not
    ''' recalculate it.
    ''' </summary>
    Public Property INDIRIM()
        Get
            Return _INDIRIM
        End Get
        Set(value)
            _INDIRIM = value
            If value <> "" Then
                _INDIRIMHESAP = 0
                If InStr(value, "+") <> 0 Then
                    Dim ilkdiz() As String = Split(value, "+")
                    For i = 0 To UBound(ilkdiz)
                        If IsNumeric(ilkdiz(i).Trim) Then _INDIRIMHESAP += FIYAT / 100 * ilkdiz(i).Trim
                    Next
                Else
                    If IsNumeric(value) = True Then _INDIRIMHESAP += FIYAT / 100 * value
                End If
            End If
        End Set
    End Property

    Public Property KDV()
        Get
            Return _KDV
        End Get
        Set(value)
            _KDV = value
        End Set
    End Property

    ''' <summary>
    ''' Sets both the current and the original price and recomputes _TUTAR with the current _MIKTAR.
    ''' Setting MIKTAR afterwards does not update _TUTAR, so the quantity must be set first or Islem
    ''' called.
    ''' </summary>
    Public Property FIYAT()
        Get
            Return _FIYAT
        End Get
        Set(value)
            _FIYAT = value
            _ASILFIYAT = value
            _TUTAR = _FIYAT * _MIKTAR
            tutarTEXT.Text = _yuvarla(_TUTAR.ToString)
        End Set

    End Property

    ''' <summary>
    ''' Only the label changes here; _TUTAR keeps its old value until FIYAT is set or Islem runs.
    ''' </summary>
    Public Property MIKTAR()
        Get
            Return _MIKTAR
        End Get
        Set(value)
            _MIKTAR = value
            ' If the first two characters of BARKOD match any of the three _TERAZITARTIM globals,
            ' the quantity is formatted by terazi_uc_hane; otherwise it is shown as is.
            If Mid(BARKOD, 1, 2) = _TERAZITARTIM1_ Or Mid(BARKOD, 1, 2) = _TERAZITARTIM2_ Or Mid(BARKOD, 1, 2) = _TERAZITARTIM3_ Then
                adetTEXT.Text = terazi_uc_hane(_MIKTAR)
            Else
                adetTEXT.Text = _MIKTAR
            End If
        End Set
    End Property

    Public Property YON()
        Get
            Return _YON
        End Get
        Set(value)
            _YON = value
        End Set
    End Property

    Public Property CARPAN()
        Get
            Return _CARPAN
        End Get
        Set(value)
            _CARPAN = value
        End Set
    End Property

    Public Property ADI()
        Get
            Return _ADI
        End Get
        Set(value)
            _ADI = value
            adiTEXT.Text = _ADI
        End Set
    End Property

    Public Property BARKOD()
        Get
            Return _BARKOD
        End Get
        Set(value)
            _BARKOD = value
        End Set
    End Property

    Public Property STOKID()
        Get
            Return _STOKID
        End Get
        Set(value)
            _STOKID = value
        End Set
    End Property

    ''' <summary>
    ''' Always turns the border blue and moves the parent's Tag count by the current secim without
    ''' toggling it; it flips the parent's TabStop just as secim_yap does.
    ''' </summary>
    Public Sub sec_ture()
        cerceve.BorderColor = Color.Blue
        If secim = True Then
            Me.Parent.Tag = Me.Parent.Tag + 1
        Else
            Me.Parent.Tag = Me.Parent.Tag - 1
        End If
        Me.Parent.TabStop = Not Me.Parent.TabStop
    End Sub

    ''' <summary>
    ''' Rows with _ODENDI other than 0 ignore clicks entirely. Otherwise the border color, secim and
    ''' the parent's Tag count change together, so the count stays in step with the selected rows.
    ''' </summary>
    Public Sub secim_yap()
        If _ODENDI = 0 Then
            If cerceve.BorderColor = Color.Blue Then
                cerceve.BorderColor = Color.Gainsboro
            Else
                cerceve.BorderColor = Color.Blue
            End If
        Else
            Exit Sub
        End If

        secim = Not secim
        If secim = True Then
            Me.Parent.Tag = Me.Parent.Tag + 1
        Else
            Me.Parent.Tag = Me.Parent.Tag - 1
        End If
        Me.Parent.TabStop = Not Me.Parent.TabStop
    End Sub

    ''' <summary>
    ''' Decrements the parent's Tag regardless of secim and leaves secim unchanged.
    ''' </summary>
    Public Sub secim_kaldir()
        cerceve.BorderColor = Color.Gainsboro
        Me.Parent.Tag = Me.Parent.Tag - 1
    End Sub

    Public Sub Fiyat_al() 'Personelin ürün fiyatını almak için kullanılıyor.

        Dim DEGER As New DAL
        Dim Fiyat As Double = 0
        ' The column name comes from personel_fiyat_ADI. Val returns 0 for an empty or non-numeric
        ' result and reads "." as the decimal separator.
        Dim SORGU As String = "SELECT " & personel_fiyat_ADI & " FROM STOKBARKOD WHERE STOKID=" & _STOKID
        Fiyat = Val(DEGER.Degerver(SORGU))
        ' A zero or empty (NULL) result keeps the current price. Going through Islem leaves the original price
        ' intact.
        If Fiyat <> 0 Then
            Islem("FiyatDeğiş", Fiyat)
        End If

    End Sub

    ''' <summary>
    ''' This handler and the label and panel handlers below all route to secim_yap, so a click
    ''' anywhere on the row toggles it.
    ''' </summary>
    Private Sub satir_Click(sender As Object, e As EventArgs) Handles MyBase.Click
        Me.secim_yap()
    End Sub

    ''' <summary>
    ''' The layout depends on RESTORANTMI at construction time: otherwise the row is a single
    ''' 21-pixel line with the status label and extras panel hidden; when true it is 38 pixels high,
    ''' and EKADI grows it from there.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        urunPanel.Location = New Point(1, 1)
        cerceve.Location = New Point(0, 0)
        cerceve.Left = 0
        If Not RESTORANTMI Then 'Ek malzeme için ekran ayarlamaları 6.0
            drm.Visible = False
            urunPanel.Height = 19
            ekpanel.Visible = False
            cerceve.Height = 20
            Me.Height = 21
        Else
            drm.Visible = True
            ekpanel.Visible = True
            urunPanel.Height = 36
            cerceve.Height = 37
            Me.Height = 38
        End If
    End Sub

    Private Sub adiTEXT_Click(sender As Object, e As EventArgs) Handles adiTEXT.Click
        Me.secim_yap()
    End Sub

    Private Sub tutarTEXT_Click(sender As Object, e As EventArgs) Handles tutarTEXT.Click
        Me.secim_yap()
    End Sub

    Private Sub urunPanel_Click(sender As Object, e As EventArgs) Handles urunPanel.Click
        Me.secim_yap()
    End Sub

    Private Sub adetTEXT_Click(sender As Object, e As EventArgs) Handles adetTEXT.Click
        Me.secim_yap()
    End Sub

    Private Sub drm_Click(sender As Object, e As EventArgs) Handles drm.Click
        Me.secim_yap()
    End Sub

End Class
