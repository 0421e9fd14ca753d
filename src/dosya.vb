' Builds print jobs as text files and later prints them through System.Drawing.Printing. Ekle,
' Ekle_Mutfak and Ekle_zRaporu append lines of the form size]style]text to files whose name before
' the first "~" is the target printer name. The dosyaisim_eki suffix keeps one batch per printer
' together in a single file. The yaz_ methods list those files and load each one into the ricText
' buffer, optionally wrapping it with a header, totals and a call number. Each file is printed on
' the printer its name points to and deleted only after Print returns. printDoc_PrintPage shares
' totalLineCount, printFont and _neleri with the caller across pages, and yeni sets dosyaisim_eki
' (without it, names end in a bare "~").
Imports System.IO
Imports System.Drawing.Printing
Public Class dosya
    ''' <summary>
    ''' Used only as a text buffer: each yaz_ method loads one file into Text, and
    ''' printDoc_PrintPage walks its Lines array.
    ''' </summary>
    Dim ricText As New System.Windows.Forms.RichTextBox()
    ''' <summary>
    ''' Set to "adisyon" just before printing an adisyon file so the first page gets the logo;
    ''' printDoc_PrintPage clears it after every page.
    ''' </summary>
    Private _neleri As String = ""
    ''' <summary>
    ''' The current drawing font; the print handler replaces it for each line, and its height at the
    ''' start of a page sets how many lines that page takes.
    ''' </summary>
    Private printFont As Font
    ''' <summary>
    ''' Index into ricText.Lines of the next line to print; it survives between PrintPage calls so a
    ''' job continues on the next page, and each yaz_ method resets it to 0 before Print.
    ''' </summary>
    Dim totalLineCount As Integer


    ''' <summary>
    ''' Read as plain text for the total line in the adisyonsecilen layout, and set to 0 after each
    ''' file is prepared.
    ''' </summary>
    Public toplam As Double
    Public dosyaisim_eki As String

    ''' <summary>
    ''' Table and seller given to yeni; _Yeni_mutfak writes them at the top of each new kitchen
    ''' file.
    ''' </summary>
    Dim masa As String = ""
    Dim satici As String = ""


    Sub yeni(ByVal mas As String, ByVal sat As String)
        masa = mas
        satici = sat
        ' Removing ":", ".", "/" and spaces from the current time, and adding its milliseconds, gives
        ' the file name suffix. Every line added until the next yeni call goes to the same file per
        ' printer, and calling yeni starts new files (also within the same second).
        dosyaisim_eki = DateTime.Now.ToString.Replace(":", "").Replace(".", "").Replace(" ", "").Replace("/", "") & DateTime.Now.ToString("fff")
    End Sub


    ''' <summary>
    ''' Creates the file, truncating an existing one, through a UTF-16 writer without writing any
    ''' text; any exception is discarded.
    ''' </summary>
    Private Sub _Yeni(ByVal _yazilacak_dosya As String)
        Try
            Dim F As New FileStream(_yazilacak_dosya, FileMode.Create)
            Dim Dosya As New StreamWriter(F)
            'dosya yaratır ama içinde yazmaz
            Dosya = New StreamWriter(F, System.Text.Encoding.Unicode)
            Dosya.Close()

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Creates the file like _Yeni and may also write the kitchen header.
    ''' </summary>
    Private Sub _Yeni_mutfak(ByVal _yazilacak_dosya As String)
        Try
            Dim F As New FileStream(_yazilacak_dosya, FileMode.Create)
            Dim Dosya As New StreamWriter(F)
            'dosya yaratır ama içinde yazmaz
            Dosya = New StreamWriter(F, System.Text.Encoding.Unicode)
            ' The header is skipped for any path containing "adisyon"; otherwise, when table or
            ' seller has text, both are written as 12-point bold lines followed by a dash rule.
            If InStr(_yazilacak_dosya, "adisyon") = 0 Then

                If masa <> "" Or satici <> "" Then
                    Dosya.WriteLine("12]B] " & masa)
                    Dosya.WriteLine("12]B] " & satici)
                    ' PadRight counts the 4-character prefix, so with yazici_Kac_Karekter = 42 the
                    ' rule has 38 dashes.
                    Dosya.WriteLine("9]N]-".PadRight(yazici_Kac_Karekter, "-"))


                End If
            End If

            Dosya.Close()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Replaces the file's content with deger as one UTF-16 line; errors are discarded.
    ''' </summary>
    Sub dosyala(ByVal _yazilacak_dosya As String, ByVal deger As String)
        Try
            Dim F As New FileStream(_yazilacak_dosya, FileMode.Create)
            Dim Dosya As New StreamWriter(F)
            'yaz dosyasini da oluşturabilir.
            Dosya = New StreamWriter(F, System.Text.Encoding.Unicode)
            Dosya.WriteLine(deger)
            Dosya.Close()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Appends Deger and a line break at the end of the file; FileMode.Append also creates a
    ''' missing file, and errors are discarded.
    ''' </summary>
    Private Sub _Ekle(ByVal _yazilacak_dosya As String, ByVal Deger As String)
        Try
            Dim F As New FileStream(_yazilacak_dosya, FileMode.Append)
            Dim Dosya As New StreamWriter(F)

            Dosya = New StreamWriter(F, System.Text.Encoding.Unicode)
            Dosya.WriteLine(Deger)

            Dosya.Close()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Appends one product row and its extras to C:\Yaz\&lt;Dosya&gt;~&lt;suffix&gt;, and refreshes
    ''' satir_bas and satir_Cizgi, which yaz_adisyon later puts into the receipt header.
    ''' </summary>
    Sub Ekle(ByVal urun As satir, ByVal Dosya As String)
        Dim ADI As String = urun.EKADI
        Dim adis() As String = Split(ADI, "^")
        Dim yenimiktar As String
        Dim uzunluk_ad As Integer = 5 ' uzunluk miktar
        Dim uzunluk_urunadi As Integer = 19
        Dim uzunluk_fiyat As Integer = 8
        Dim uzunluk_toplam As Integer = 8
        Dim satirCizgi_uzunluk As Integer = 40

        ' These widths add up to the 40-character rule: 5 quantity + 1 space + 18 name + 8 price +
        ' 8 total.
        uzunluk_ad = 5
        uzunluk_urunadi = 18
        uzunluk_fiyat = 8
        uzunluk_toplam = 8
        satirCizgi_uzunluk = 40

        satir_bas = _
            "ADET".PadLeft(uzunluk_ad) & " " & _
            "ÜRÜNADI".PadRight(uzunluk_urunadi) & _
            "FİYAT".PadLeft(uzunluk_fiyat) & _
            "TUTAR".PadLeft(uzunluk_toplam)
        satir_Cizgi = "-".PadRight(satirCizgi_uzunluk, "-")

        ' Each field is cut to its column width before padding so columns stay aligned; e.g.
        ' MIKTAR "2" and ADI "Ayran" give "    2 Ayran" plus 13 spaces, then the two right-aligned
        ' 8-wide amounts.
        yenimiktar = Mid(urun.MIKTAR, 1, uzunluk_ad)
        Dim urunad_ As String = Mid(urun.ADI, 1, uzunluk_urunadi)
        Dim birimfiyat_ As String = _yuvarla(Mid(urun.FIYAT, 1, uzunluk_fiyat))
        Dim toplamfiyat_ As String = _yuvarla(Mid(urun.TOPLAM, 1, uzunluk_toplam))


        ' yaz_adisyon prints only files whose part before "~" is "adisyon", on the printer of that
        ' name.
        Dosya = IO.Path.GetFullPath("C:\Yaz\") & Dosya & "~" & dosyaisim_eki
        If File.Exists(Dosya) = False Then
            _Yeni(Dosya)
        End If
        _Ekle(Dosya, "8]B]" & yenimiktar.PadLeft(uzunluk_ad) & " " & urunad_.PadRight(uzunluk_urunadi) & birimfiyat_.PadLeft(uzunluk_fiyat) & toplamfiyat_.PadLeft(uzunluk_toplam))

        ' EKADI holds extras separated by "^"; blank extras are skipped. Each other extra prints
        ' only its text before the first "~", trimmed and cut to 30 characters, as a 7-point
        ' regular line indented by 7 spaces.
        For c As Integer = 0 To UBound(adis) Step 1
            yenimiktar = ""
            ' Appending "~" makes sure a(0) exists even when the extra contains no "~".
            Dim a() As String = Split(adis(c) & "~", "~")
            If a(0).Trim <> "" Then
                _Ekle(Dosya, "7]N]" & yenimiktar.PadRight(uzunluk_ad + 1) & " " & Mid(a(0).Trim, 1, 30).PadRight(30, " "))
            End If
        Next
    End Sub
    ''' <summary>
    ''' Kitchen variant that writes to yizici_Yolu\&lt;YAZICI&gt;~&lt;suffix&gt;, so each product
    ''' lands in the file of its own printer; the 12-point bold row carries no prices.
    ''' </summary>
    Sub Ekle_Mutfak(ByVal urun As satir, Optional ByVal adaek As String = "")
        Dim ADI As String = urun.EKADI
        Dim adis() As String = Split(ADI, "^")
        Dim yenimiktar As String
        Dim uzunluk_ad As Integer = 5 ' uzunluk miktar
        Dim uzunluk_urunadi As Integer = 19
        Dim dosya_ As String


        satir_Cizgi = "-".PadRight(40, "-")

        yenimiktar = Mid(urun.MIKTAR, 1, uzunluk_ad)
        Dim urunadi As String = Mid(urun.ADI, 1, uzunluk_urunadi)

        dosya_ = yizici_Yolu & "\" & urun.YAZICI & "~" & dosyaisim_eki

        ' A new kitchen file starts with the table and seller header from _Yeni_mutfak.
        If File.Exists(dosya_) = False Then
            _Yeni_mutfak(dosya_)
        End If
        ' With adaek, the padded name is trimmed and the text dil_Sec.MsgBox_Mesaj returns for
        ' adaek is appended in braces.
        If adaek = "" Then
            _Ekle(dosya_, "12]B]" & yenimiktar.PadLeft(uzunluk_ad) & " " & urunadi.PadRight(uzunluk_urunadi))
        Else
            _Ekle(dosya_, "12]B]" & yenimiktar.PadLeft(uzunluk_ad) & " " & urunadi.PadRight(uzunluk_urunadi).Trim & "{" & dil_Sec.MsgBox_Mesaj(giris, adaek) & "}")
        End If
        For c As Integer = 0 To UBound(adis) Step 1
            yenimiktar = ""
            Dim a() As String = Split(adis(c) & "~", "~")
            If a(0).Trim <> "" Then
                ' Extras are 8-point bold here, indented by 9 spaces (8 from PadRight plus one).
                _Ekle(dosya_, "8]B]" & yenimiktar.PadRight(uzunluk_ad + 3) & " " & Mid(a(0).Trim, 1, 30).PadRight(30, " "))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Prints every file in yizici_Yolu whose name before "~" is not adisyon, each on the printer
    ''' that name gives, and deletes each file once printed.
    ''' </summary>
    Sub yaz_mutfak() ' bu sadece dosya ekrana standart yazıcıya yazıyor.odeme ekranını açmıyor.


        ' Any run-time error resumes at the next statement instead of leaving the method;
        ' Err.Clear at the end drops the last error.
        On Error Resume Next

        Dim DirList(5000) As String

        Dim sorgu_bilgi As String = ""
        Dim sonuc_ As String = "0"

        Dim pagenumX As Integer = 1

        Dim dosyaokuma As DAL
        dosyaokuma = New DAL

        ' Listed with the platform's separator: Mono does not take the backslash as one here.
        DirList = Directory.GetFiles(yizici_Yolu.Replace("\", Path.DirectorySeparatorChar))

        For loopIndex As Integer = 0 To UBound(DirList)
            If DirList(loopIndex) = "" Then
                Exit Sub
            End If

            Dim F As New FileStream(DirList(loopIndex), FileMode.Open, FileAccess.Read)
            Dim Dosya As New StreamReader(F)
            ' The StreamReader still detects a byte order mark, so the UTF-16 files written by
            ' _Ekle are read as Unicode; windows-1254 applies only to files without one.
            Dosya = New StreamReader(F, System.Text.Encoding.GetEncoding("windows-1254"))

            Dim gelendosya As String = Dosya.ReadToEnd

            Dosya.Close()

            ricText.Text = ""
            ricText.Text = gelendosya

            ' Daily call number, TIP=2 for kitchen tickets. If today's row for this location
            ' exists, it is incremented and the old value plus one is printed (e.g. stored 7
            ' becomes 8 and 8 is printed). Otherwise a row with 1 is inserted and 0 + 1 = 1 is
            ' printed.
            If RESTORANTMI Then
                sorgu_bilgi = "SELECT SIRANO FROM SIRANO WHERE TIP=2 AND " & _
                  "(LOKASYON=" & LOKASYONID & ") AND (TARIH >= CONVERT(datetime,'" & tarih_cevir(Date.Now.Date, Tarih.ilk) & "') and " & _
                  "TARIH < CONVERT(datetime,'" & tarih_cevir(Date.Now.Date, Tarih.son) & "'))"

                sonuc_ = dosyaokuma.Degerver(sorgu_bilgi)


                If sonuc_ <> "" Then

                    sorgu_bilgi = "UPDATE SIRANO SET SIRANO=SIRANO+1  WHERE TIP=2 AND   " & _
                    "(LOKASYON=" & LOKASYONID & ") AND (TARIH >= CONVERT(datetime,'" & tarih_cevir(Date.Now.Date, Tarih.ilk) & "') and " & _
                    "TARIH < CONVERT(datetime,'" & tarih_cevir(Date.Now.Date, Tarih.son) & "'))"
                Else
                    sorgu_bilgi = "INSERT INTO SIRANO(SIRANO,LOKASYON,TIP) VALUES (1," & LOKASYONID & ",2)"
                    sonuc_ = CStr(0)

                End If
                dosyaokuma.kaydet_Satir(sorgu_bilgi)

                sonuc_ = CStr(CDbl(sonuc_.ToString) + 1)
                ' The call number is added as a 20-point bold last line.
                ricText.Text = ricText.Text + vbCrLf & "20]B]" & dil_Sec.MsgBox_Mesaj(satisEkrani, "cagrino") & sonuc_
            End If


            ' Reset for each file so printing starts at the first buffered line.
            totalLineCount = 0

            toplam = 0
            Dim dosyaisimleri1() As String
            Dim dosyaisim As String = Path.GetFileName(DirList(loopIndex))
            dosyaisimleri1 = Split(dosyaisim, "~")

            ' A name without "~" gives a one-element array, so the whole file name is taken as the
            ' printer name.
            If ((dosyaisimleri1(0).Trim <> "adisyon")) Then
                If yazici_varmi(dosyaisimleri1(0)) Then

                    printFont = New Font("Arial", 10)
                    Dim printDoc As New PrintDocument
                    AddHandler printDoc.PrintPage, AddressOf printDoc_PrintPage
                    printDoc.PrinterSettings.PrinterName = dosyaisimleri1(0)
                    printDoc.Print()
                    ' The file is deleted only after Print returns; when the printer is missing
                    ' the message is shown and the file stays for a later run.
                    File.Delete(DirList(loopIndex))
                Else
                    ' Using disposes OtomatikMesaj after the dialog closes.
                    Using OtomatikMesaj
                        OtomatikMesaj.ekran_mesaji = "yazicibulunamadi"
                        OtomatikMesaj.ek_masaj = dosyaisim
                        OtomatikMesaj.SES = True
                        OtomatikMesaj.ShowDialog()
                    End Using
                End If
            End If
        Next

        Err.Clear()
    End Sub

    ''' <summary>
    ''' Walks the installed printer names and returns True at the first one equal to yazici; the
    ''' GoTo only leaves the loop early.
    ''' </summary>
    Private Function yazici_varmi(ByVal yazici As String) As Boolean

        Dim _yazici_varmi As Boolean = False
        For Each s As Object In Printing.PrinterSettings.InstalledPrinters

            If s.ToString = yazici Then
                _yazici_varmi = True
                GoTo _varmi
            End If
        Next
_varmi:

        Return _yazici_varmi
    End Function
    ''' <summary>
    ''' Appends one report line of the form size]style]text to C:\Yaz\adisyon, which has no suffix,
    ''' with the text padded to 39 characters. Because that name is also "adisyon" before "~",
    ''' yaz_adisyon prints this file too if it is present.
    ''' </summary>
    Sub Ekle_zRaporu(ByVal fSize As Integer, ByVal fBold As String, ByVal deger As String)
        Dim yeni_ As String = deger
        Dim uzunluk_toplam As Integer = 39

        satir_Cizgi = "-".PadRight(uzunluk_toplam, "-")

        If File.Exists(IO.Path.GetFullPath("C:\Yaz\adisyon")) = False Then
            _Yeni("C:\Yaz\adisyon")
        End If
        _Ekle("C:\Yaz\adisyon", CStr(fSize) & "]" & fBold & "]" & yeni_.PadRight(uzunluk_toplam, " "))

    End Sub
    ''' <summary>
    ''' Prints C:\Yaz\adisyon on the printer named adisyon and then deletes it. The file must exist,
    ''' since FileMode.Open throws otherwise and nothing here catches it. _neleri is not set, so no
    ''' logo is drawn.
    ''' </summary>
    Sub yaz_zRaporu()
        Dim DirList(5000) As String
        Dim dosyaokuma As DAL
        dosyaokuma = New DAL
        Dim F As New FileStream("C:\Yaz\adisyon", FileMode.Open, FileAccess.Read)
        Dim Dosya As New StreamReader(F)
        Dosya = New StreamReader(F, System.Text.Encoding.GetEncoding("windows-1254"))

        Dim gelendosya As String = Dosya.ReadToEnd

        Dosya.Close()

        ricText.Text = ""
        ricText.Text = gelendosya

        totalLineCount = 0
        printFont = New Font("Arial", 10)
        Dim yazici As String = "adisyon"
        If yazici_varmi(yazici) Then
            Dim printDoc As New PrintDocument
            AddHandler printDoc.PrintPage, AddressOf printDoc_PrintPage
            printDoc.PrinterSettings.PrinterName = yazici
            printDoc.Print()
            File.Delete(IO.Path.GetFullPath("C:\Yaz\adisyon"))
        Else
            Using OtomatikMesaj
                OtomatikMesaj.ekran_mesaji = "yazicibulunamadi"
                OtomatikMesaj.ek_masaj = yazici
                OtomatikMesaj.SES = True
                OtomatikMesaj.ShowDialog()
            End Using
        End If


    End Sub


    ''' <summary>
    ''' Prints the files in C:\Yaz named adisyon on the printer of that name. neleri picks the
    ''' layout around the buffered rows: "adisyon" gives the full receipt with totals from
    ''' satisEkrani, "adisyonsecilen" a shorter one showing Me.toplam, and anything else the rows
    ''' alone.
    ''' </summary>
    Sub yaz_adisyon(ByVal neleri As String)

        Dim DirList(5000) As String

        Dim sorgu_bilgi As String = ""
        Dim sonuc_ As String = "0"

        Dim pagenumX As Integer = 1

        Dim dosyaokuma As DAL
        dosyaokuma = New DAL

        DirList = Directory.GetFiles("C:\Yaz".Replace("\", Path.DirectorySeparatorChar))

        For loopIndex As Integer = 0 To UBound(DirList)
            If DirList(loopIndex) = "" Then
                Exit Sub
            End If

            Dim F As New FileStream(DirList(loopIndex), FileMode.Open, FileAccess.Read)
            Dim Dosya As New StreamReader(F)
            Dosya = New StreamReader(F, System.Text.Encoding.GetEncoding("windows-1254"))

            Dim gelendosya As String = Dosya.ReadToEnd

            Dosya.Close()

            ricText.Text = ""
            ricText.Text = gelendosya
            ' Header lines are prepended, so they come out in reverse of code order: name,
            ' address, phone, district/province, the message, then rule, column heading, rule,
            ' followed by the rows.
            If neleri = "adisyon" Then
                pagenumX = 1
                ricText.Text = "8]B]" & satir_Cizgi & vbCrLf & ricText.Text
                ricText.Text = "8]B]" & satir_bas & vbCrLf & ricText.Text
                ricText.Text = "8]B]" & satir_Cizgi & vbCrLf & ricText.Text

                ricText.Text = "11]B]" & dil_Sec.MsgBox_Mesaj(satisEkrani, "malidegeriyoktur") & vbCrLf & ricText.Text


                ricText.Text = "11]B]" & _ILCE_ & "/" & _IL_ & vbCrLf & ricText.Text

                ricText.Text = "8]B]" & _TELEFON_ & vbCrLf & ricText.Text
                ricText.Text = "8]B]" & _ADRES_ & vbCrLf & ricText.Text
                ricText.Text = "11]B]" & _AD_ & vbCrLf & ricText.Text


                ricText.Text = ricText.Text + vbCrLf & "8]B]" & satir_Cizgi

                ' Each total is a 15-wide label, ":" and a 16-wide right-aligned value (32
                ' characters), right-aligned again in yazici_Kac_Karekter - 8; e.g. with 48 the
                ' line gets 8 leading spaces.
                Dim toplam As String = Mid(satisEkrani.toplam.Text, 1, 15).PadRight(15, " ") & ":" & Mid(satisEkrani.urunler_toplam.Text, 1, 16).PadLeft(16, " ")
                ricText.Text = ricText.Text + vbCrLf & "10]B]" & toplam.PadLeft(yazici_Kac_Karekter - 8, " ")
                ' The text is compared with 0 as a number. Only a positive discount adds the
                ' discount line and the remaining amount, which comes from the Tag of
                ' urunler_kalan_toplam rather than its Text.
                If (satisEkrani.urunler_iskonto_toplam.Text.ToString > 0) Then

                    toplam = Mid(satisEkrani.iskontoToplami.Text, 1, 15).PadRight(15, " ") & ":" & Mid(satisEkrani.urunler_iskonto_toplam.Text, 1, 16).PadLeft(16, " ")
                    ricText.Text = ricText.Text + vbCrLf & "10]B]" & toplam.PadLeft(yazici_Kac_Karekter - 8, " ")

                    toplam = Mid(satisEkrani.kalan.Text, 1, 15).PadRight(15, " ") & ":" & Mid(satisEkrani.urunler_kalan_toplam.Tag.ToString, 1, 16).PadLeft(16, " ")

                    ricText.Text = ricText.Text + vbCrLf & "10]B]" & toplam.PadLeft(yazici_Kac_Karekter - 8, " ")
                End If
                Dim doviz As String
                ' Each foreign amount is the total divided by the rate from hesap_kur_ver, e.g.
                ' 300 / 30 = 10, passed to _yuvarla after "$ "; a USD line and then a EUR line are
                ' added.
                If internet_baglantisi_varmi() And FISEDOVIZYAZ Then
                    Dim kur As New dovizkurlari
                    doviz = kur.hesap_kur_ver(dovizkurlari.DOVIZ.USD)


                    Dim doviz2 As String = "$ " & _yuvarla((CDbl(satisEkrani.urunler_toplam.Text.ToString) / CDbl(doviz.ToString)))
                    If FISEDOVIZYAZ Then
                        ricText.Text = ricText.Text + vbCrLf & "10]B]" & doviz2.ToString
                        doviz = kur.hesap_kur_ver(dovizkurlari.DOVIZ.EUR)
                        doviz2 = "€ " & _yuvarla((CDbl(satisEkrani.urunler_toplam.Text.ToString) / CDbl(doviz.ToString)))
                        ricText.Text = ricText.Text + vbCrLf & "10]B]" & doviz2.ToString
                    End If

                End If


                ' The customer, table and seller block, framed by rules, appears only when one of
                ' the three fields has text; the customer line is left out when its Tag equals
                ' _PESINSATISCARIKODU_.
                If (satisEkrani.masaSec.Text <> "" Or satisEkrani.saticiSec.Text <> "" Or satisEkrani.musteri_Sec.Text <> "") Then
                    ricText.Text = ricText.Text + vbCrLf & "8]B]" & satir_Cizgi

                    If satisEkrani.musteri_Sec.Text <> "" And satisEkrani.musteri_Sec.Tag.ToString <> _PESINSATISCARIKODU_.ToString Then
                        ricText.Text = ricText.Text + vbCrLf & "8]B]" & satisEkrani.musteri_Sec.Text
                    End If

                    If (satisEkrani.masaSec.Text <> "") Then
                        ricText.Text = ricText.Text + vbCrLf & "8]B]" & satisEkrani.masaSec.Text
                    End If
                    If satisEkrani.saticiSec.Text <> "" Then

                        ricText.Text = ricText.Text + vbCrLf & "8]B]" & dil_Sec.MsgBox_Mesaj(satisEkrani, "satiselemani") & " : " & satisEkrani.saticiSec.Text
                    End If

                    ricText.Text = ricText.Text + vbCrLf & "8]B]" & satir_Cizgi

                End If

                ' Each non-empty note prints as a starred 8-point bold line, in this order.
                If ONEMLIGUN <> "" Then
                    ricText.Text = ricText.Text + vbCrLf & "8]B]*" & ONEMLIGUN
                End If
                If DOGUMTARIHI <> "" Then
                    ricText.Text = ricText.Text + vbCrLf & "8]B]*" & DOGUMTARIHI
                End If
                If EVLILIKTARIHI <> "" Then
                    ricText.Text = ricText.Text + vbCrLf & "8]B]*" & EVLILIKTARIHI
                End If
                If _FISALTINOTU1_ <> "" Then
                    ricText.Text = ricText.Text + vbCrLf & "8]B]*" & _FISALTINOTU1_
                End If
                If _FISALTINOTU2_ <> "" Then
                    ricText.Text = ricText.Text + vbCrLf & "8]B]*" & _FISALTINOTU2_
                End If
                If _FISALTINOTU3_ <> "" Then
                    ricText.Text = ricText.Text + vbCrLf & "8]B]*" & _FISALTINOTU3_
                End If


            ElseIf neleri = "adisyonsecilen" Then
                ' Same header as the adisyon layout, except that address and phone are regular
                ' weight.
                pagenumX = 2
                ricText.Text = "8]B]" & satir_Cizgi & vbCrLf & ricText.Text
                ricText.Text = "8]B]" & satir_bas & vbCrLf & ricText.Text
                ricText.Text = "8]B]" & satir_Cizgi & vbCrLf & ricText.Text

                ricText.Text = "11]B]" & dil_Sec.MsgBox_Mesaj(satisEkrani, "malidegeriyoktur") & vbCrLf & ricText.Text

                ricText.Text = "11]B]" & _ILCE_ & "/" & _IL_ & vbCrLf & ricText.Text

                ricText.Text = "8]R]" & _TELEFON_ & vbCrLf & ricText.Text
                ricText.Text = "8]R]" & _ADRES_ & vbCrLf & ricText.Text
                ricText.Text = "11]B]" & _AD_ & vbCrLf & ricText.Text


                ricText.Text = ricText.Text + vbCrLf & "8]B]" & satir_Cizgi

                ' Me.toplam is read here, before the per-file reset further down sets it to 0.
                Dim toplam As String = CStr(Me.toplam)
                ricText.Text = ricText.Text + vbCrLf & "10]B]" & toplam.PadLeft(yazici_Kac_Karekter - 8, " ")

                If (satisEkrani.masaSec.Text <> "" Or satisEkrani.saticiSec.Text <> "" Or satisEkrani.musteri_Sec.Text <> "") Then
                    ricText.Text = ricText.Text + vbCrLf & "8]B]" & satir_Cizgi
                    If satisEkrani.musteri_Sec.Text <> "" And satisEkrani.musteri_Sec.Tag.ToString <> _PESINSATISCARIKODU_.ToString Then
                        ricText.Text = ricText.Text + vbCrLf & "8]B]" & satisEkrani.musteri_Sec.Text
                    End If

                    If (satisEkrani.masaSec.Text <> "") Then
                        ricText.Text = ricText.Text + vbCrLf & "8]B]" & satisEkrani.masaSec.Text
                    End If
                    If satisEkrani.saticiSec.Text <> "" Then
                        ricText.Text = ricText.Text + vbCrLf & "8]B]" & dil_Sec.MsgBox_Mesaj(satisEkrani, "satiselemani") & " : " & satisEkrani.saticiSec.Text
                    End If
                    ricText.Text = ricText.Text + vbCrLf & "8]B]" & satir_Cizgi
                End If

            End If


            ' Same daily call-number counter as in yaz_mutfak but with TIP=1; it runs for each
            ' file in the folder, before the name check below decides whether the file is printed.
            If (RESTORANTMI AndAlso ADISYONACAGRINOYAZ) Then
                sorgu_bilgi = "SELECT SIRANO FROM SIRANO WHERE TIP=1 AND " & _
                  "(LOKASYON=" & LOKASYONID & ") AND (TARIH >= CONVERT(datetime,'" & tarih_cevir(Date.Now.Date, Tarih.ilk) & "') and " & _
                  "TARIH < CONVERT(datetime,'" & tarih_cevir(Date.Now.Date, Tarih.son) & "'))"

                sonuc_ = dosyaokuma.Degerver(sorgu_bilgi)


                If sonuc_ <> "" Then

                    sorgu_bilgi = "UPDATE SIRANO SET SIRANO=SIRANO+1  WHERE TIP=1 AND   " & _
                    "(LOKASYON=" & LOKASYONID & ") AND (TARIH >= CONVERT(datetime,'" & tarih_cevir(Date.Now.Date, Tarih.ilk) & "') and " & _
                    "TARIH < CONVERT(datetime,'" & tarih_cevir(Date.Now.Date, Tarih.son) & "'))"
                Else
                    sorgu_bilgi = "INSERT INTO SIRANO(SIRANO,LOKASYON,TIP) VALUES (1," & LOKASYONID & ",1)"
                    sonuc_ = CStr(0)

                End If
                dosyaokuma.kaydet_Satir(sorgu_bilgi)

                sonuc_ = CStr(CDbl(sonuc_.ToString) + 1)
                ricText.Text = ricText.Text + vbCrLf & "20]B]" & dil_Sec.MsgBox_Mesaj(satisEkrani, "cagrino") & sonuc_

            End If


            totalLineCount = 0

            toplam = 0
            Dim dosyaisimleri1() As String
            Dim dosyaisim As String = Path.GetFileName(DirList(loopIndex))
            dosyaisimleri1 = Split(dosyaisim, "~")

            ' Other files in C:\Yaz are neither printed nor deleted here.
            If ((dosyaisimleri1(0) = "adisyon")) Then

                ' Setting _neleri makes the first page carry the logo.
                _neleri = "adisyon"
                If yazici_varmi(dosyaisimleri1(0)) Then

                    printFont = New Font("Arial", 10)
                    Dim printDoc As New PrintDocument
                    AddHandler printDoc.PrintPage, AddressOf printDoc_PrintPage
                    printDoc.PrinterSettings.PrinterName = dosyaisimleri1(0)
                    printDoc.Print()
                    File.Delete(DirList(loopIndex))
                Else
                    Using OtomatikMesaj
                        OtomatikMesaj.ekran_mesaji = "yazicibulunamadi"
                        OtomatikMesaj.ek_masaj = dosyaisim
                        OtomatikMesaj.SES = True
                        OtomatikMesaj.ShowDialog()
                    End Using
                End If
            Else

                _neleri = ""

            End If
        Next
    End Sub

    ''' <summary>
    ''' Each buffered line is size]style]text: the size becomes the Courier New point size, style
    ''' "B" gives bold and any other style regular. Only the third field is drawn, so text after a
    ''' further "]" is dropped. Empty lines are drawn as 8]R].
    ''' </summary>
    Private Sub printDoc_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim intPrintHeight As Single = 0.0
        Dim intLineHeight As Single = 0.0
        Dim intLineCount As Integer = 0
        Dim intY As Single
        Dim intX As Single
        Dim Y_ As Single = 0
        Dim strLine As String

        Dim buyuk_ As Integer

        'adisyoni onceya ekle
        If _neleri = "adisyon" AndAlso My.Computer.FileSystem.FileExists(resim_yolu & "logo.jpg") = True Then
            e.Graphics.DrawImage(System.Drawing.Image.FromFile(resim_yolu & "logo.jpg"), 0, 0)
            e.HasMorePages = False
            Y_ = 50

        End If

        ' Lines per page are the margin height divided by the height of the current font, which on
        ' later pages is the last font of the previous page; intY serves as the x coordinate (0)
        ' and intX as the running y.
        intPrintHeight = e.MarginBounds.Height / printFont.GetHeight(e.Graphics)
        intY = 0
        intX = Y_


        While (intLineCount < intPrintHeight)

            If ricText.Lines.Length - 1 < totalLineCount Then

                strLine = Nothing

                Exit While

            Else

                strLine = ricText.Lines(totalLineCount)


                Dim strLines() As String = Split(strLine, "]")
                If (strLine <> "") Then
                    buyuk_ = strLines(0)
                    If strLines(1) = "B" Then
                        printFont = New Font("Courier New", buyuk_, FontStyle.Bold)
                    Else
                        printFont = New Font("Courier New", buyuk_, FontStyle.Regular)
                    End If


                Else


                    strLines = Split("8]R]", "]")
                    buyuk_ = strLines(0)

                    printFont = New Font("Courier New", buyuk_, FontStyle.Regular)

                End If


                ' The position advances by this line's own font height before drawing, so each
                ' line sits below the previous one.
                intX = intX + printFont.GetHeight(e.Graphics)
                e.Graphics.DrawString(strLines(2), printFont, System.Drawing.Brushes.Black, intY, intX, New StringFormat)


                intLineCount = intLineCount + 1

                totalLineCount = totalLineCount + 1
            End If
        End While

        ' strLine is Nothing only when the buffer ran out, which ends the job; otherwise the page
        ' budget was reached and another page is requested, continuing from totalLineCount.
        If Not Nothing Is strLine Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If
        ' Cleared after every page so only the first page gets the logo.
        _neleri = ""
    End Sub

    ''' <summary>
    ''' Appends deger as a UTF-16 line, creating the file first if missing; unlike the other
    ''' writers, exceptions reach the caller.
    ''' </summary>
    Sub terazi_dosya(ByVal Dosya_yolu As String, ByVal deger As String)

        If File.Exists(Dosya_yolu) = False Then
            Dim F As New FileStream(Dosya_yolu, FileMode.Create)
            Dim Dosya As New StreamWriter(F)
            'dosya yaratır ama içinde yazmaz
            Dosya = New StreamWriter(F, System.Text.Encoding.Unicode)
            Dosya.Close()

        End If


        Dim F2 As New FileStream(Dosya_yolu, FileMode.Append)
        Dim Dosya2 As New StreamWriter(F2)
        Dosya2 = New StreamWriter(F2, System.Text.Encoding.Unicode)
        Dosya2.WriteLine(deger)
        Dosya2.Close()

    End Sub


End Class
