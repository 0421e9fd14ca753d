Imports System.Reflection
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Imports FastReport
Imports System.IO
Imports System.Security.Cryptography
Imports System.IO.Ports
Imports System.ComponentModel


Imports System.Management

''' <summary>
''' Holds the program-wide state shared by the forms. Sabitleri_oku fills the shop constants, the
''' payment and price tables and this machine's till settings. personel_Bul fills the logged-in
''' staff member's rights and applies them, along with GARSONEKRANI, to the giris form, so
''' Sabitleri_oku has to run first for that setting to take effect. The other members are helpers
''' for rounding, discount percentages, grids, tree views, serial output and SQL location filters.
''' </summary>
Module genleDegiskenler

    ''' <summary>
    ''' The control most recently given a keyboard button by klavye_yerlestir. Klavye_Click returns
    ''' focus to it, so when there are several such buttons, each one refocuses the last control
    ''' registered.
    ''' </summary>
    Dim konumlan As TextBox

    Public dil_Sec As New Language

    ''' <summary>
    ''' Starts at 1 and is replaced by personel_Bul with the ID of the matched staff row.
    ''' </summary>
    Public personel_ID As Integer = 1
    Public personel_Sifre As String
    ''' <summary>
    ''' Name of the staff member's price column, built as "FIYAT" plus the row's FIYATNO, so FIYATNO
    ''' 3 gives "FIYAT3".
    ''' </summary>
    Public personel_fiyat_ADI As String = "FIYAT1"
    ''' <summary>
    ''' The rights flags from here to STOKLAR start False. personel_Bul sets them from the text of
    ''' the matching columns ("True"/"False"); they keep their old values when no row matches.
    ''' </summary>
    Public RAPOR As Boolean = False
    Public IPTAL_ As Boolean = False
    Public SATIRIPTAL As Boolean = False
    Public FIYATDEGISTIRME As Boolean = False
    Public PERSEONELODEMESI As Boolean = False
    Public ESKIFISTEDEGISIKLIK As Boolean = False
    Public KARTLAR As Boolean = False
    Public STOKLAR As Boolean = False
    Public _bolen As Integer = 1
    ''' <summary>
    ''' Name given to the KASA row with KASAID 1 when Sabitleri_oku has to create it.
    ''' </summary>
    Public anakasaadi As String
    ''' <summary>
    ''' Name given to the CARI row that Sabitleri_oku creates for payment type 1.
    ''' </summary>
    Public pesinsatiscarisi As String
    Public CARI_liste_SQL As String
    ''' <summary>
    ''' Its text is passed to dosyakitle.connextionstrin_ver in Sabitleri_oku, and the result is
    ''' kept in zaman.
    ''' </summary>
    Private connectionZZ As Object = "ENCRYPTED_CONNECTION_STRING_PLACEHOLDER"
    Public zaman As String
    ''=========cari kart bilgikeri buraya

    Public cari_INDIRIM As String
    Public cari_LIMIT As Double
    Public cari_BAKIYE As Double
    Public cari_MUSTERIKARTNO As String
    Public cari_resim As String = ""
    ' Off Windows a port named COMn is a device file of that name in the working folder, which
    ' SerialPort opens by name but GetPortNames (only /dev/tty*) does not list; Windows has no such files.
    Public portlar() As String = IO.Ports.SerialPort.GetPortNames().Concat(IO.Directory.GetFiles(IO.Directory.GetCurrentDirectory(), "COM*").Select(Function(d) IO.Path.GetFileName(d))).ToArray()
    Public xxss As Integer = 0
    Public yyss As Integer = 0
    Public xxww As Integer = 0

    Public screen As Screen
    Public satir_bas As String

    Public satir_Cizgi As String
    Public ek_hata_mesaji As String = ""
    Public TELEFONU As String = ""
    ''' <summary>
    ''' Filled by DAL.barkod_hastable_net at the end of Sabitleri_oku, and only when the till is not
    ''' in restaurant mode.
    ''' </summary>
    Public net_barkod As New Hashtable
    Public net_stok_adlari As New AutoCompleteStringCollection
    Public stok_adlari As New AutoCompleteStringCollection
    Public stok_barkodlari As New AutoCompleteStringCollection

    Public DOGUMTARIHI As String
    Public EVLILIKTARIHI As String
    Public maxPoolSize As Integer = 0
    ''' <summary>
    ''' Name of today's entry in the ONEMLIGUN table, set by Sabitleri_oku. When it is not empty,
    ''' gosterge_Programacilis_kapanis shows it in place of the fixed text.
    ''' </summary>
    Public ONEMLIGUN As String = ""
    Public bolunenler As New ArrayList
    Public dara As Double = 0

    ''' <summary>
    ''' Declared as String, so the 1 is stored as the text "1".
    ''' </summary>
    Public _ANAPARABIRIMI As String = 1

    ''' <summary>
    ''' The shop fields from here to _FISALTINOTU3_ are set by Sabitleri_oku to the trimmed text of
    ''' the SABITLER columns. With several rows the last one read wins; with none they stay Nothing.
    ''' </summary>
    Public _AD_ As Object

    Public _ADRES_ As Object
    Public _IL_ As Object
    Public _ILCE_ As Object
    Public _VERGIDAIRESI_ As Object
    Public _VERGINO_ As Object
    Public _TERAZIADET_ As Object
    Public _TERAZITUTAR_ As Object
    Public _TERAZITARTIM1_ As Object
    Public _TERAZITARTIM2_ As Object
    Public _TERAZITARTIM3_ As Object
    Public _MUSTERIKARTBASLANGIC_ As Object
    Public _SLOGAN_ As Object
    Public _KARSILAMAMESAJI_ As Object
    Public _FISALTINOTU1_ As Object
    Public _FISALTINOTU2_ As Object
    Public _FISALTINOTU3_ As Object

    Public _TELEFON_ As Object
    ''' <summary>
    ''' Number of decimal places used by _yuvarla and by grd_boy_ayarla's "N" format for Decimal
    ''' columns. Sabitleri_oku converts it from the SABITLER text, so that column must hold a whole
    ''' number.
    ''' </summary>
    Public _YUVARLAMASAYISI_ As Integer

    ''' <summary>
    ''' CARI IDs linked to payment types 1 and 2 in ODEMETIPLARI, found or created by Sabitleri_oku.
    ''' </summary>
    Public _PESINSATISCARIKODU_ As Integer
    Public _KASAVIRMANCARIKODU_ As Integer

    ''' <summary>
    ''' Read once when the module is first used, so a later change of the primary screen is not
    ''' seen.
    ''' </summary>
    Public secren_w As Object = Screen.PrimaryScreen.Bounds.Width
    Public secren_h As Object = Screen.PrimaryScreen.Bounds.Height
    Public RESTORANTMI As Boolean = False
    Public FISEDOVIZYAZ As Boolean = False
    Public ADISYONACAGRINOYAZ As Boolean = False
    Public YAZICIMI As Boolean = False
    Public GARSONEKRANI As Boolean = False
    Public Aktif_masaNo As Integer = 0
    Public Aktif_masaAdi As String = ""
    Public MASALOKASYONID As Integer = 0
    ''' <summary>
    ''' Both tables are filled by DAL.hastable_doldur from the ID and AD columns. Sabitleri_oku
    ''' reads odeme_tiplari(2) to (7) as names for the CARI rows it creates, so those payment types
    ''' have to be present: a missing key gives Nothing there.
    ''' </summary>
    Public fiyat_isimleri As New Hashtable
    Public odeme_tiplari As New Hashtable

    Public LOKASYONID As Integer = 1
    ''' <summary>
    ''' Drive letters. yizici_Yolu appends ":\Yaz" to YAZICIYOLU, so "C" gives "C:\Yaz";
    ''' Sabitleri_oku recomputes it when it reads this till's own row.
    ''' </summary>
    Public YAZICIYOLU As String = "C"
    Public YEDEKYOLU As String = "C"
    Public yizici_Yolu As String = IO.Path.GetFullPath(YAZICIYOLU & ":\Yaz")
    Public yazici_Kac_Karekter As Integer = 40
    ''' <summary>
    ''' The till number stays 1 until Sabitleri_oku reads or creates this machine's KASA row.
    ''' </summary>
    Public KASANO As Integer = 1

    ''' <summary>
    ''' Ends with a directory separator so a file name can be appended directly, as with
    ''' "kullanici.png" and "keyboard.png".
    ''' </summary>
    Public resim_yolu As String = IO.Path.Combine(Application.StartupPath, "RESIM") & IO.Path.DirectorySeparatorChar
    Public rapor_yolu As String = Application.StartupPath & "\RAPOR\"
    Public Data_yolu As String = Application.StartupPath & "\DATA\"
    ''' <summary>
    ''' Comes from the DosyaSunucusu app setting and is Nothing when that key is absent.
    ''' </summary>
    Public net_dosya_yolu As String = Configuration.ConfigurationManager.AppSettings("DosyaSunucusu")

    ''' <summary>
    ''' Looks up the staff member whose password is in personel_Sifre and copies their rights into
    ''' the module flags. It shows their name and picture on giris, enables giris's buttons from the
    ''' flags and closes sifre.
    ''' </summary>
    Public Sub personel_Bul()
        ' Any failing statement is skipped and execution goes on, so the buttons are still set and
        ' sifre still closes. The error is written to the log at the end.
        On Error Resume Next
        Dim DAL As New DAL
        Dim oku As SqlDataReader
        ' Single quotes in the password are doubled so it stays one SQL string literal. Only rows
        ' with TURU 2 and GARSONMU 1 can match.
        Dim nereden As String = "SELECT ID, LOKASYONID, FIYATNO, RAPOR, IPTAL, SATIRIPTAL, FIYATDEGISTIRME, PERSEONELODEMESI, ESKIFISTEDEGISIKLIK,STOK,KART,RESIM, ADI FROM CARI WHERE(SIFRESI = '" & Replace(personel_Sifre, "'", "''") & "') AND (TURU = 2) AND (GARSONMU = 1)"
        oku = DAL.data_redaer(nereden)
        ' When several rows share the password, the last row read wins. With no match, the fields
        ' and flags keep their previous values.
        While oku.Read
            personel_ID = oku.Item("ID").ToString
            personel_fiyat_ADI = "FIYAT" & oku.Item("FIYATNO").ToString
            LOKASYONID = oku.Item("LOKASYONID").ToString
            RAPOR = oku.Item("RAPOR").ToString
            IPTAL_ = oku.Item("IPTAL").ToString
            SATIRIPTAL = oku.Item("SATIRIPTAL").ToString
            FIYATDEGISTIRME = oku.Item("FIYATDEGISTIRME").ToString
            PERSEONELODEMESI = oku.Item("PERSEONELODEMESI").ToString
            ESKIFISTEDEGISIKLIK = oku.Item("ESKIFISTEDEGISIKLIK").ToString
            STOKLAR = oku.Item("STOK").ToString
            KARTLAR = oku.Item("KART").ToString
            giris.kllnc.Text = oku.Item("ADI").ToString
            ' The stored picture path is used only when the file exists; otherwise the default
            ' kullanici.png from resim_yolu is shown.
            If File.Exists(oku.Item("RESIM").ToString) Then
                giris.rsm.BackgroundImage = Image.FromFile(oku.Item("RESIM").ToString)
                giris.rsm.BackgroundImageLayout = ImageLayout.Zoom
                giris.rsm.Refresh()
            Else
                giris.rsm.BackgroundImage = Image.FromFile(resim_yolu & "kullanici.png")
                giris.rsm.BackgroundImageLayout = ImageLayout.Zoom
                giris.rsm.Refresh()
            End If
        End While
        ' RAPOR alone gates the twelve buttons below, including settings, while payment, stock and
        ' cards each have their own flag.
        giris.raporlar.Enabled = RAPOR
        giris.stokenvanterbtn.Enabled = RAPOR
        giris.analiz.Enabled = RAPOR
        giris.karraporu.Enabled = RAPOR
        giris.gundurodemeyapmayancarilerBTN.Enabled = RAPOR
        giris.ayarlarbtn.Enabled = RAPOR
        giris.gundurSatilayanlar.Enabled = RAPOR
        giris.satiselemaniBtn.Enabled = RAPOR
        giris.encoksatilanlarBTN.Enabled = RAPOR
        giris.grubagoresatis.Enabled = RAPOR
        giris.kasadefteriBtn.Enabled = RAPOR
        giris.iptaller.Enabled = RAPOR
        giris.hiziliodeme.Enabled = PERSEONELODEMESI
        giris.stok.Enabled = STOKLAR
        giris.kartlar.Enabled = KARTLAR
        ' The control is kept hidden while it is started.
        CType(giris.AxCIDv51, Control).Hide()
        giris.AxCIDv51.Start()
        ' GARSONEKRANI comes from this machine's KASA row, read by Sabitleri_oku. When it is set,
        ' two rows and a column of anapanel and a column of masaPanel collapse to zero size, pos
        ' and servis get a 48-point font, and musteriekrani is closed.
        If GARSONEKRANI Then
            giris.anapanel.RowStyles(2).Height = 0
            giris.anapanel.ColumnStyles(2).Width = 0
            giris.masaPanel.ColumnStyles(1).Width = 0
            giris.anapanel.RowStyles(3).Height = 0
            giris.pos.Font = New Font("Arial", 48, FontStyle.Bold)
            giris.servis.Font = New Font("Arial", 48, FontStyle.Bold)
            musteriekrani.Close()
        End If
        sifre.Close()
        If Err.Number Then
            Dim mesaj As New Errorr
            mesaj.WriteLog("geneldegiskenler_personelBul" & Err.Description, "")
        End If
        Err.Clear()
    End Sub

    Public Enum Tarih
        ilk
        son
        tek
    End Enum
    Public Function tarih_cevir(ByVal trh As Date, ByVal kim As Tarih)
        If kim = Tarih.ilk Then
            tarih_cevir = Format(trh, "yyyy-MM-dd") & " 00:00:00.000"
        ElseIf kim = Tarih.son Then
            tarih_cevir = Format(trh, "yyyy-MM-dd") & " 23:59:59.000"
        Else
            tarih_cevir = Format(trh, "yyyy-MM-dd")

        End If
    End Function

    ''' <summary>
    ''' Loads the shop constants and the payment and price tables, then makes sure the base KASA row
    ''' and the CARI row of each payment type 1 to 7 exist. It then finds or creates this machine's
    ''' KASA row, keyed by CpuId, and loads its settings.
    ''' </summary>
    Sub Sabitleri_oku()
        Dim DAL As New DAL
        Dim oku As SqlDataReader
        Dim nereden As String
        Dim degerler As New Hashtable

        ' The hardware key is kept in _CpuId and used below to find this machine's KASA row.
        _CpuId = CpuId()
        ' The LEFT OUTER JOIN keeps the SABITLER row even when its IL has no match, which leaves
        ' _IL_ empty.
        oku = DAL.data_redaer("SELECT SABITLER.AD, SABITLER.ADRES, SABITLER.VERGIDAIRESI, SABITLER.VERGINO, SABITLER.TERAZIADET, SABITLER.TERAZITUTAR, SABITLER.TERAZITARTIM1, SABITLER.TERAZITARTIM2, SABITLER.TERAZITARTIM3, SABITLER.MUSTERIKARTBASLANGIC, SABITLER.SLOGAN, SABITLER.KARSILAMAMESAJI, SABITLER.FISALTINOTU1, SABITLER.FISALTINOTU2, SABITLER.FISALTINOTU3, SABITLER.YUVARLAMASAYISI,SABITLER.TELEFON, IL.ADI AS IL,ILCE,FISEDOVIZYAZ,ADISYONACAGRINOYAZ FROM SABITLER LEFT OUTER JOIN IL ON SABITLER.IL = IL.ID")
        While oku.Read
            _AD_ = oku.Item("AD").ToString.Trim
            _ADRES_ = oku.Item("ADRES").ToString.Trim
            _IL_ = oku.Item("IL").ToString.Trim
            _ILCE_ = oku.Item("ILCE").ToString.Trim
            _VERGIDAIRESI_ = oku.Item("VERGIDAIRESI").ToString.Trim
            _VERGINO_ = oku.Item("VERGINO").ToString.Trim
            _TERAZIADET_ = oku.Item("TERAZIADET").ToString.Trim
            _TERAZITUTAR_ = oku.Item("TERAZITUTAR").ToString.Trim
            _TERAZITARTIM1_ = oku.Item("TERAZITARTIM1").ToString.Trim
            _TERAZITARTIM2_ = oku.Item("TERAZITARTIM2").ToString.Trim
            _TERAZITARTIM3_ = oku.Item("TERAZITARTIM3").ToString.Trim
            _AD_ = oku.Item("AD").ToString.Trim
            _AD_ = oku.Item("AD").ToString.Trim
            _MUSTERIKARTBASLANGIC_ = oku.Item("MUSTERIKARTBASLANGIC").ToString.Trim
            _SLOGAN_ = oku.Item("SLOGAN").ToString.Trim
            _KARSILAMAMESAJI_ = oku.Item("KARSILAMAMESAJI").ToString.Trim
            _FISALTINOTU1_ = oku.Item("FISALTINOTU1").ToString.Trim
            _FISALTINOTU2_ = oku.Item("FISALTINOTU2").ToString.Trim
            _FISALTINOTU3_ = oku.Item("FISALTINOTU3").ToString.Trim
            _YUVARLAMASAYISI_ = oku.Item("YUVARLAMASAYISI").ToString.Trim
            _TELEFON_ = oku.Item("TELEFON").ToString.Trim
            FISEDOVIZYAZ = oku.Item("FISEDOVIZYAZ").ToString.Trim
            ADISYONACAGRINOYAZ = oku.Item("ADISYONACAGRINOYAZ").ToString.Trim

        End While
        ' odeme_tiplari must be filled before the payment-type checks below read names from it.
        DAL.hastable_doldur("SELECT ID,AD FROM ODEMETIPLARI", odeme_tiplari)
        DAL.hastable_doldur("SELECT ID,AD FROM FIYATADLARI", fiyat_isimleri)
        ' Selects today's entry with TARIH >= the day's 00:00:00.000 and < its 23:59:59.000, so an
        ' entry timed in the day's last second or later is not counted.
        ONEMLIGUN = DAL.Degerver("SELECT GUNADI FROM ONEMLIGUN WHERE TARIH >= CONVERT(datetime,'" & genleDegiskenler.tarih_cevir(Date.Now.Date, Tarih.ilk) & "') and TARIH < CONVERT(datetime,'" & genleDegiskenler.tarih_cevir(Date.Now.Date, Tarih.son) & "')")
        degerler.Clear()
        If DAL.varmi("SELECT COUNT(KASAID) ADET FROM KASA WHERE KASAID='1'", DAL.varmi_tip.sayi_kontrol) = False Then
            degerler.Add("ID", 0)
            degerler.Add("KASAID", 1)
            degerler.Add("ADI", anakasaadi)
            degerler.Add("RESTORANTMI", 1)
            degerler.Add("YAZICIMI", 1)
            degerler.Add("YAZICIYOLU", "C")
            degerler.Add("YEDEKYOLU", "C")
            degerler.Add("GARSONEKRANI", 0)
            DAL.row_Save("KASA", degerler, DAL.Tur.Kaydet)
        End If
        ' Hashtable.Add throws on a key that is already present, so the table is emptied before
        ' the same keys are added again for this machine's KASA row.
        degerler.Clear()


        ' When payment type 1 points to no CARI row, a new row named pesinsatiscarisi is inserted.
        ' The batch ends by selecting SCOPE_IDENTITY, so kaydet_Satir_ver gets the new ID, which
        ' is then stored in ODEMETIPLARI. If the new row gets ID 57, payment type 1's CARIID and
        ' _PESINSATISCARIKODU_ both become 57.
        If DAL.varmi("SELECT ID FROM CARI WHERE (ID IN (SELECT CARIID FROM ODEMETIPLARI WHERE ID = 1))", DAL.varmi_tip.deger_kontrol) = False Then
            nereden = "INSERT INTO [CARI] (TURU,ADI)VALUES(1,'" + Replace(pesinsatiscarisi, "'", "''") + "') SELECT ID FROM CARI WHERE  ID = SCOPE_IDENTITY()"
            Dim EFORC As Integer = DAL.kaydet_Satir_ver(nereden)
            nereden = "UPDATE ODEMETIPLARI SET CARIID=" & EFORC & " WHERE ID=1"
            DAL.kaydet_Satir(nereden)
            _PESINSATISCARIKODU_ = EFORC

        Else
            _PESINSATISCARIKODU_ = DAL.Degerver("SELECT CARIID FROM ODEMETIPLARI WHERE ID = 1")
        End If
        ' Same check for payment type 2, with the row named after the payment type; its CARI ID is
        ' kept in _KASAVIRMANCARIKODU_.
        If DAL.varmi("SELECT ID FROM CARI WHERE (ID IN (SELECT CARIID FROM ODEMETIPLARI WHERE ID = 2))", DAL.varmi_tip.deger_kontrol) = False Then
            nereden = "INSERT INTO [CARI] (TURU,ADI)VALUES(1,'" + odeme_tiplari(2).ToString.Replace("'", "''") + "') SELECT ID FROM CARI WHERE  ID = SCOPE_IDENTITY()"
            Dim EFORC As Integer = DAL.kaydet_Satir_ver(nereden)
            nereden = "UPDATE ODEMETIPLARI SET CARIID=" & EFORC & " WHERE ID=2"
            DAL.kaydet_Satir(nereden)
            _KASAVIRMANCARIKODU_ = EFORC

        Else
            _KASAVIRMANCARIKODU_ = DAL.Degerver("SELECT CARIID FROM ODEMETIPLARI WHERE ID = 2")
        End If
        ' Payment type 3's CARI row is created with TURU 4 rather than 1, and its ID is not kept
        ' in a module field.
        If DAL.varmi("SELECT ID FROM CARI WHERE (ID IN (SELECT CARIID FROM ODEMETIPLARI WHERE ID = 3))", DAL.varmi_tip.deger_kontrol) = False Then

            nereden = "INSERT INTO [CARI] (TURU,ADI)VALUES(4,'" + odeme_tiplari(3).ToString.Replace("'", "''") + "') SELECT ID FROM CARI WHERE  ID = SCOPE_IDENTITY()"
            Dim EFORC As Integer = DAL.kaydet_Satir_ver(nereden)
            nereden = "UPDATE ODEMETIPLARI SET CARIID=" & EFORC & " WHERE ID=3"
            DAL.kaydet_Satir(nereden)
        End If
        ' Types 4 to 7 get TURU 1 rows named after the payment type; their IDs are written only to
        ' ODEMETIPLARI.
        If DAL.varmi("SELECT ID FROM CARI WHERE (ID IN (SELECT CARIID FROM ODEMETIPLARI WHERE ID = 4))", DAL.varmi_tip.deger_kontrol) = False Then
            nereden = "INSERT INTO [CARI] (TURU,ADI)VALUES(1,'" + odeme_tiplari(4).ToString.Replace("'", "''") + "') SELECT ID FROM CARI WHERE  ID = SCOPE_IDENTITY()"
            Dim EFORC As Integer = DAL.kaydet_Satir_ver(nereden)
            nereden = "UPDATE ODEMETIPLARI SET CARIID=" & EFORC & " WHERE ID=4"
            DAL.kaydet_Satir(nereden)
        End If
        If DAL.varmi("SELECT ID FROM CARI WHERE (ID IN (SELECT CARIID FROM ODEMETIPLARI WHERE ID = 5))", DAL.varmi_tip.deger_kontrol) = False Then
            nereden = "INSERT INTO [CARI] (TURU,ADI)VALUES(1,'" + odeme_tiplari(5).ToString.Replace("'", "''") + "') SELECT ID FROM CARI WHERE  ID = SCOPE_IDENTITY()"
            Dim EFORC As Integer = DAL.kaydet_Satir_ver(nereden)
            nereden = "UPDATE ODEMETIPLARI SET CARIID=" & EFORC & " WHERE ID=5"
            DAL.kaydet_Satir(nereden)
        End If
        If DAL.varmi("SELECT ID FROM CARI WHERE (ID IN (SELECT CARIID FROM ODEMETIPLARI WHERE ID = 6))", DAL.varmi_tip.deger_kontrol) = False Then
            nereden = "INSERT INTO [CARI] (TURU,ADI)VALUES(1,'" + odeme_tiplari(6).ToString.Replace("'", "''") + "') SELECT ID FROM CARI WHERE  ID = SCOPE_IDENTITY()"
            Dim EFORC As Integer = DAL.kaydet_Satir_ver(nereden)
            nereden = "UPDATE ODEMETIPLARI SET CARIID=" & EFORC & " WHERE ID=6"
            DAL.kaydet_Satir(nereden)
        End If

        If DAL.varmi("SELECT ID FROM CARI WHERE (ID IN (SELECT CARIID FROM ODEMETIPLARI WHERE ID = 7))", DAL.varmi_tip.deger_kontrol) = False Then
            nereden = "INSERT INTO [CARI] (TURU,ADI)VALUES(1,'" + odeme_tiplari(7).ToString.Replace("'", "''") + "') SELECT ID FROM CARI WHERE  ID = SCOPE_IDENTITY()"
            Dim EFORC As Integer = DAL.kaydet_Satir_ver(nereden)
            nereden = "UPDATE ODEMETIPLARI SET CARIID=" & EFORC & " WHERE ID=7"
            DAL.kaydet_Satir(nereden)
        End If
        ' A machine without a KASA row gets one named after the computer. The row is saved with
        ' the values shown, but the module flags are not set from them, so on that run
        ' RESTORANTMI, YAZICIMI and GARSONEKRANI keep their False defaults.
        If DAL.varmi("SELECT KASAID FROM KASA WHERE KASAID='" & _CpuId & "'", DAL.varmi_tip.deger_kontrol) = False Then
            degerler.Add("ID", 0)
            degerler.Add("KASAID", CpuId())
            degerler.Add("ADI", SystemInformation.ComputerName)
            degerler.Add("RESTORANTMI", 1)
            degerler.Add("YAZICIMI", 1)
            degerler.Add("YAZICIYOLU", "C")
            degerler.Add("YEDEKYOLU", "C")
            degerler.Add("GARSONEKRANI", 0)
            DAL.row_Save("KASA", degerler, DAL.Tur.Kaydet)
            ' After the save, any value of DAL.E other than "E" is taken as this till's number.
            If DAL.E <> "E" Then
                KASANO = DAL.E
            End If

        Else
            ' Loads the settings of an existing row; with several rows for the key, the last one
            ' wins.
            oku = DAL.data_redaer("SELECT ID,RESTORANTMI,YAZICIMI,YAZICIYOLU,YEDEKYOLU,GARSONEKRANI FROM KASA WHERE KASAID='" & _CpuId & "'")
            While oku.Read
                KASANO = oku.Item("ID")
                RESTORANTMI = oku.Item("RESTORANTMI").ToString
                YAZICIMI = oku.Item("YAZICIMI").ToString
                YAZICIYOLU = oku.Item("YAZICIYOLU").ToString
                yizici_Yolu = IO.Path.GetFullPath(YAZICIYOLU & ":\Yaz")
                YEDEKYOLU = oku.Item("YEDEKYOLU").ToString
                GARSONEKRANI = oku.Item("GARSONEKRANI").ToString
                ' An empty backup letter falls back to "C", so the folder checked below becomes
                ' C:\Yedek.
                If YEDEKYOLU = "" Then
                    YEDEKYOLU = "C"
                End If
            End While
            ' The backup folder is created only on this branch, that is, when the machine already
            ' had a KASA row.
            If Not My.Computer.FileSystem.DirectoryExists(IO.Path.GetFullPath(YEDEKYOLU + ":\Yedek")) Then
                My.Computer.FileSystem.CreateDirectory(IO.Path.GetFullPath(YEDEKYOLU + ":\Yedek"))
            End If
        End If
        Dim strd As New dosyakitle
        zaman = strd.connextionstrin_ver(connectionZZ.ToString)

        ' The barcode table is loaded only for a till that is not in restaurant mode.
        If RESTORANTMI = False Then
            DAL.barkod_hastable_net(net_barkod)
        End If

        ' Logs any error number left set, then clears it.
        If Err.Number Then
            Dim mesaj As New Errorr
            mesaj.WriteLog("geneldegiskenler_sabitlerioku" & Err.Description, "")
        End If
        Err.Clear()
    End Sub

    ''' <summary>
    ''' Writes one 40-character line made of two 20-character halves. The first is the shop name cut
    ''' to 20 characters and padded with spaces; the second is today's ONEMLIGUN text, or else a
    ''' fixed text, cut and padded the same way. COM6 takes priority; otherwise, with more than one
    ''' screen, the line goes to musteriekrani. A shop name "ABC" gives "ABC" followed by 17 spaces.
    ''' </summary>
    Public Sub gosterge_Programacilis_kapanis()
        Dim yas As String = ""
        ' portlar is listed once when the module loads, so a port attached later is not found
        ' here.
        If portlar.Contains("COM6") Then
            If ONEMLIGUN <> "" Then
                yas = Mid(_AD_, 1, 20).PadRight(20, " ") & Mid(ONEMLIGUN, 1, 20).PadRight(20, " ") & vbNewLine
            Else
                yas = Mid(_AD_, 1, 20).PadRight(20, " ") & "IXVERA.EXAMPLE".PadRight(20, " ") & vbNewLine
            End If

            Try
                ' Using closes the port even if the write fails. Turkcelestir first maps the text
                ' to plain uppercase letters, and WriteLine adds the port's NewLine after the
                ' vbNewLine already in the text.
                Using _serialPort As System.IO.Ports.SerialPort = My.Computer.Ports.OpenSerialPort("COM6")

                    yas = Turkcelestir(yas)
                    _serialPort.WriteLine(yas)


                End Using
            Catch ex As Exception
                ' When COM6 cannot be opened, the message key "com6bulunamadi" is shown in
                ' OtomatikMesaj, whose default instance Using then disposes.
                Using OtomatikMesaj
                    OtomatikMesaj.ekran_mesaji = "com6bulunamadi"
                    OtomatikMesaj.ShowDialog()
                End Using
            End Try

        ElseIf Screen.AllScreens.Count > 1 Then
            If ONEMLIGUN <> "" Then
                yas = Mid(_AD_, 1, 20).PadRight(20, " ") & Mid(ONEMLIGUN, 1, 20).PadRight(20, " ") & vbNewLine
            Else
                yas = Mid(_AD_, 1, 20).PadRight(20, " ") & "IXVERA.EXAMPLE".PadRight(20, " ") & vbNewLine
            End If

            musteriekrani.bilgi_al(yas)
        End If
    End Sub
    ''' <summary>
    ''' Rounds to _YUVARLAMASAYISI_ places and returns text in the "N" format with commas removed.
    ''' Non-numeric input counts as zero ("0." padded with zeros up to that total length).
    ''' Math.Round rounds halves to even, so 0.125 to 2 places gives "0.12". Where "," is the group
    ''' separator, 1234.567 gives "1,234.57" and then "1234.57".
    ''' </summary>
    Public Function _yuvarla(ByVal gelen As String)
        If IsNumeric(gelen) = False Then
            gelen = "0.".PadRight(_YUVARLAMASAYISI_, "0")
        End If
        Dim x = Math.Round(CDbl(gelen.ToString()), _YUVARLAMASAYISI_).ToString("N" + _YUVARLAMASAYISI_.ToString()).Replace(",", "")

        Return x
    End Function
    ''' <summary>
    ''' Same as _yuvarla but always to three places; non-numeric input returns "0.000".
    ''' </summary>
    Public Function terazi_uc_hane(ByVal gelen As String)
        If IsNumeric(gelen) = False Then
            gelen = "0.".PadRight(_YUVARLAMASAYISI_, "0")
        End If
        Dim x = Math.Round(CDbl(gelen.ToString()), 3).ToString("N3").Replace(",", "")

        Return x
    End Function
    ''' <summary>
    ''' Turns a chain of discounts such as "10+5" into one percentage by applying each in turn to
    ''' 100. Here 100 becomes 90, then 85.5, so the result is 14.5. A part that cannot be read as a
    ''' number, including an empty one, gives 0 through the Catch.
    ''' </summary>
    Public Function indirim_yuzdesi(ByVal gelen As Object) As Double
        Dim deger As Double = 0
        Dim orjinal As Double = 0
        Try
            orjinal = 100
            Dim dizi() As String = Split(gelen, "+")
            For i As Integer = 0 To UBound(dizi)
                orjinal = orjinal - ((orjinal / 100) * dizi(i))
            Next

            deger = 100 - orjinal
        Catch
            orjinal = 100
        Finally
            ' Finally recomputes the result from orjinal, so after the Catch it is 100 - 100 = 0.
            deger = 100 - orjinal
        End Try


        Return deger
    End Function

    ''' <summary>
    ''' Returns the sine and cosine of an angle given in degrees, joined by "~". The conversion to
    ''' radians uses 6.28 for two pi, so 90 gives 1.57, a sine just under 1 and a cosine of about
    ''' 0.0008.
    ''' </summary>
    Public Function x_y(ByVal aci As Integer) As String
        Dim xe As String = "~"
        Dim x As Object
        Dim y As Object
        Dim r As Object
        r = 6.28 * aci / 360
        x = Math.Sin(r)
        y = Math.Cos(r)
        xe = x & "~" & y

        Return xe
    End Function
    ''' <summary>
    ''' Gives a grid 40-pixel headers, 30-pixel rows, 9-point Arial and light gray alternate rows.
    ''' </summary>
    Public Sub grd_duzenle(ByRef grd As DataGridView)
        grd.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        grd.ColumnHeadersHeight = 40
        grd.RowTemplate.Height = 30
        grd.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        grd.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        grd.AlternatingRowsDefaultCellStyle.BackColor = Color.Gainsboro

    End Sub
    ''' <summary>
    ''' Spreads a grid's visible columns over its width in proportion to their automatic widths. It
    ''' also right-aligns Decimal columns with _YUVARLAMASAYISI_ decimals. Errors along the way are
    ''' skipped.
    ''' </summary>
    Public Sub grd_boy_ayarla(ByRef grd As DataGridView)
        On Error Resume Next
        Dim genislik As Double = 0
        Dim genislik_para As Double = grd.Width
        Dim kolon_boylari(50)
        Dim enini_belirlen As Double
        Dim i, w As Integer
        Dim enb As Double = 0
        ' Sizing columns to the displayed cells first gives the widths from which the proportions
        ' are taken.
        grd.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.DisplayedCells

        For f As Integer = 0 To grd.Columns.Count - 1
            If grd.Columns(f).Visible = True Then
                genislik += grd.Columns(f).Width
            End If
            If grd.Columns(f).ValueType Is GetType(Decimal) Then
                grd.Columns(f).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                grd.Columns(f).DefaultCellStyle.Format = "N" + _YUVARLAMASAYISI_.ToString
                grd.Columns(f).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight

            End If


        Next


        ' Total visible width as a percentage of the grid width, plus 1.5 as a margin. For two
        ' visible 200-pixel columns in an 800-pixel grid this is 50 + 1.5 = 51.5. Each column then
        ' becomes 200 / 51.5 * 100, about 388, together filling about 777 of the 800 pixels.
        enini_belirlen = ((genislik * 100) / genislik_para) + 1.5
        For i = 0 To grd.Columns.Count - 1

            If grd.Columns(i).Visible = True Then
                kolon_boylari(i) = (grd.Columns(i).Width / enini_belirlen) * 100
            End If
        Next i
        ' Automatic sizing is turned off so the widths set below stay.
        grd.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None

        For w = 0 To grd.Columns.Count - 1
            If grd.Columns(w).Visible = True Then
                grd.Columns(w).Width = kolon_boylari(w)
                enb = enb + kolon_boylari(w)
            End If
        Next

        ' The last column takes what remains of the grid width less 65 pixels, counting its own
        ' width as just set. In the example, 800 - (776.7 - 388) - 65 gives about 346.
        grd.Columns(grd.Columns.Count - 1).Width = grd.Width - (enb - grd.Columns(grd.Columns.Count - 1).Width) - 65
        Err.Clear()


    End Sub

    Public _CpuId As String
    ''' <summary>
    ''' Builds this machine's key from the ProcessorId of each processor reported by WMI, joined
    ''' with ", ". The trimmed serial number of the first disk listed follows without a separator,
    ''' so two processors A and B and a disk X give "A, BX". Sabitleri_oku stores the key as the
    ''' KASAID of the machine's KASA row.
    ''' </summary>
    Public Function CpuId() As String
        Dim _computerName As String = "."
        Dim wmi = GetObject("winmgmts:{impersonationLevel=impersonate}!\\" & _computerName & "\root\cimv2")
        Dim Info, Info2
        Dim Sure As System.Management.ManagementObjectSearcher
        Dim diskler As System.Management.ManagementObject
        Info = wmi.ExecQuery("Select * from Win32_Processor")
        CpuId = ""
        For Each Info2 In Info
            CpuId = CpuId & ", " & Info2.ProcessorId
        Next
        ' Drops the leading ", " added before the first ID; with no processor listed, the text
        ' stays empty.
        If CpuId.Length > 0 Then
            CpuId = CpuId.Substring(2)
        End If


        Sure = New System.Management.ManagementObjectSearcher("SELECT * FROM Win32_DiskDrive")
        diskler = New System.Management.ManagementObject

        Dim seriNo As String = ""
        For Each diskler In Sure.Get
            seriNo = diskler("SerialNumber").ToString.Trim
            ' Only the first disk the searcher returns is used.
            Exit For
        Next diskler
        CpuId = CpuId & seriNo
        Return CpuId


    End Function

    ''' <summary>
    ''' Places an 80-pixel keyboard button at the right edge inside the given control, 3 pixels
    ''' taller than it and 3 pixels above its top. The parameter is untyped, so any control with
    ''' Height, Width and Controls works at run time.
    ''' </summary>
    Public Sub klavye_yerlestir(ByVal ara)
        Dim myButton As New Button
        myButton.Height = ara.Height + 3
        myButton.Width = 80
        myButton.Image = Image.FromFile(resim_yolu & "keyboard.png")
        myButton.ImageAlign = ContentAlignment.MiddleCenter
        ' Tag 0 means the on-screen keyboard is not open for this button; 1 means it is.
        myButton.Tag = 0
        ara.Controls.Add(myButton)
        myButton.Location = New System.Drawing.Point(ara.Width - myButton.Width, -3)
        myButton.FlatStyle = FlatStyle.Flat
        myButton.BackColor = Color.White
        myButton.ForeColor = Color.White
        konumlan = ara
        AddHandler myButton.Click, AddressOf Klavye_Click

    End Sub
    ''' <summary>
    ''' Toggles the Windows on-screen keyboard (osk). In the closed state it kills any running osk
    ''' and starts a new one; in the open state it kills it. Focus then goes back to konumlan, and
    ''' errors, such as osk failing to start, are skipped.
    ''' </summary>
    Public Sub Klavye_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        Dim myButton As Button
        myButton = TryCast(sender, Button)

        If myButton.Tag = 0 Then
            program_kapat("osk")
            Process.Start("osk")
            myButton.Tag = 1
        ElseIf myButton.Tag = 1 Then
            program_kapat("osk")
            myButton.Tag = 0

        End If
        konumlan.Focus()
        Err.Clear()

    End Sub
    ''' <summary>
    ''' Adds the rows of a USTID tree (ID, USTID, ADI) whose USTID is ustId under ustNode, then each
    ''' row's own children. A node's ToolTipText is its ID and its Tag its parent's ID.
    ''' </summary>
    Public Sub dal_ekle(ByVal ustNode As TreeNode, ByVal ustId As Integer, ByVal dt As DataTable)
        For Each satir As DataRow In dt.Rows
            ' Val of a null USTID joined with "" is 0, so such rows count as children of 0. A row
            ' that is its own parent is skipped so it does not recurse into itself.
            If Val(satir("USTID") & "") = ustId And CInt(satir("ID")) <> ustId Then
                Dim yeniNode As TreeNode = ustNode.Nodes.Add(satir("ADI") & "")
                yeniNode.Tag = ustId
                yeniNode.ToolTipText = satir("ID").ToString
                dal_ekle(yeniNode, CInt(satir("ID")), dt)
            End If
        Next
    End Sub
    ''' <summary>
    ''' For a line grid's CellEndEdit: under Mono a line typed into the new row is still the new row
    ''' while CellEndEdit runs, and its cells read as empty. Then the handler is run once more (sender
    ''' Nothing) when it is a real row, and True tells the caller to stop here.
    ''' </summary>
    Public Function yeni_satirda_sonra_calistir(ByVal grd As DataGridView, ByVal sender As Object, ByVal e As DataGridViewCellEventArgs, ByVal isleyici As DataGridViewCellEventHandler) As Boolean
        ' Returns False for any other row and for the second run, whose sender is Nothing. The
        ' handler must start by returning when this gives True.
        If e.RowIndex <> grd.NewRowIndex OrElse sender Is Nothing Then Return False
        ' BeginInvoke runs the handler once the current event has finished, with sender Nothing
        ' and the same e.
        grd.BeginInvoke(isleyici, Nothing, e)
        Return True
    End Function

    ''' <summary>
    ''' For the MouseDown and DataError of a grid with number columns: Mono hands an empty edit to the
    ''' column's converter, which refuses it and keeps the edit open, losing the click that ends it. An
    ''' empty text edit ends as an empty value, as in the framework the forms were made for, before the
    ''' click is taken (True when it did); an edit ended under Mono leaves the keys with its hidden
    ''' editor, so the grid takes them back.
    ''' </summary>
    Public Function bos_duzenlemeyi_bitir(ByVal grd As DataGridView) As Boolean
        Dim bos As Boolean = grd.IsCurrentCellInEditMode AndAlso TypeOf grd.EditingControl Is TextBox AndAlso grd.EditingControl.Text = ""
        ' The empty value is written straight to the cell and the edit is cancelled, so the
        ' column's converter never sees the empty text.
        If bos Then grd.CurrentCell.Value = DBNull.Value : grd.CancelEdit()
        ' Whenever no edit is open, the grid takes focus, whether or not an empty edit was just
        ' ended.
        If Not grd.IsCurrentCellInEditMode Then grd.Focus()
        Return bos
    End Function

    ''' <summary>
    ''' For a grid that keeps an empty row at the end in place of its own new row, once CellEndEdit
    ''' has added the next empty row after e's: Mono's Enter looks for a row below before it ends the
    ''' edit, so it found none. When the edit has ended and the current cell is still e's, it moves
    ''' down to the new empty row, as Enter does with the grid's own new row.
    ''' </summary>
    Public Sub bos_satira_in(ByVal grd As DataGridView, ByVal e As DataGridViewCellEventArgs)
        ' The data row is taken now so the deferred check can tell whether the current cell is
        ' still on the same record after the grid has moved rows. The grid must be bound through
        ' DataRowView.
        Dim satir As DataRow = CType(grd.Rows(e.RowIndex).DataBoundItem, DataRowView).Row
        grd.BeginInvoke(New MethodInvoker(Sub()
                                              Dim h As DataGridViewCell = grd.CurrentCell
                                              ' Moves only when the current cell is still e's cell
                                              ' on that same record and a row exists below it.
                                              If h IsNot Nothing AndAlso h.ColumnIndex = e.ColumnIndex AndAlso h.RowIndex = e.RowIndex AndAlso h.RowIndex < grd.Rows.Count - 1 AndAlso CType(h.OwningRow.DataBoundItem, DataRowView).Row Is satir Then grd.CurrentCell = grd(e.ColumnIndex, e.RowIndex + 1)
                                          End Sub))
    End Sub

    ''' <summary>
    ''' True when a birth or marriage date falls on today's month and day; an empty date never does.
    ''' </summary>
    Public Function bugun_yildonumu(ByVal tarih As Object) As Boolean
        ' AndAlso stops at a DBNull, so CDate is never given one; the year is ignored.
        Return Not IsDBNull(tarih) AndAlso CDate(tarih).Month = Date.Now.Date.Month AndAlso CDate(tarih).Day = Date.Now.Date.Day
    End Function

    ''' <summary>
    ''' Empties a panel of the controls it was built of, releasing each control, and the controls
    ''' inside it, with the fonts and the pictures it was given (a font it only inherits is left alone).
    ''' </summary>
    Public Sub kontrolleri_birak(ByVal kap As Control)
        ' Always removes the first child until none are left, releasing that child's own children
        ' first.
        Do While kap.Controls.Count > 0
            Dim eski As Control = kap.Controls(0)
            kontrolleri_birak(eski)
            ' A control without its own font returns its parent's font object, which is skipped.
            ' Because they are disposed here, a font or picture set on one of these controls must
            ' not be used by any other control.
            If eski.Font IsNot kap.Font Then eski.Font.Dispose()
            If eski.BackgroundImage IsNot Nothing Then eski.BackgroundImage.Dispose()
            If TypeOf eski Is Label AndAlso DirectCast(eski, Label).Image IsNot Nothing Then DirectCast(eski, Label).Image.Dispose()
            ' The control is removed from its container before it is disposed.
            kap.Controls.RemoveAt(0)
            eski.Dispose()
        Loop
    End Sub

    ''' <summary>
    ''' Kills every process with the given name (without ".exe"). Failures, such as a process that
    ''' has already exited, are skipped.
    ''' </summary>
    Public Sub program_kapat(ByVal sTitle As String)
        On Error Resume Next
        Dim mycol As Process() = Process.GetProcessesByName(sTitle)


        Dim Duser As Process
        For Each Duser In mycol

            Duser.Kill()

        Next Duser
        Err.Clear()

    End Sub
    ''' <summary>
    ''' Uppercases the text, removes ' * ? % &lt; &gt; ! &amp; - and _, and maps Turkish letters to
    ''' plain ones, so "Çiçek-Şah" becomes "CICEKSAH". gosterge_Programacilis_kapanis uses it before
    ''' writing to the serial port.
    ''' </summary>
    Public Function Turkcelestir(ByVal Kod As String)
        Kod = UCase(Kod)
        Kod = Replace(Kod, "'", "")
        Kod = Replace(Kod, "*", "")
        Kod = Replace(Kod, "?", "")
        Kod = Replace(Kod, "%", "")
        Kod = Replace(Kod, "<", "")
        Kod = Replace(Kod, ">", "")
        Kod = Replace(Kod, "!", "")
        Kod = Replace(Kod, "'", "")
        Kod = Replace(Kod, "ı", "I")
        Kod = Replace(Kod, "Ü", "U")
        Kod = Replace(Kod, "ü", "Ü")
        Kod = Replace(Kod, "Ç", "C")
        Kod = Replace(Kod, "ç", "C")
        Kod = Replace(Kod, "Ğ", "G")
        Kod = Replace(Kod, "ğ", "G")
        Kod = Replace(Kod, "i", "I")
        Kod = Replace(Kod, "Ş", "S")
        Kod = Replace(Kod, "ş", "S")
        Kod = Replace(Kod, "ö", "O")
        Kod = Replace(Kod, "Ö", "O")
        Kod = Replace(Kod, "İ", "I")
        Kod = Replace(Kod, "&", "")
        Kod = Replace(Kod, "-", "")
        Kod = Replace(Kod, "_", "")
        Turkcelestir = Kod
    End Function
    ''' <summary>
    ''' Replaces dotless ı with i and leaves every other character as it is.
    ''' </summary>
    Public Function harf_degis(ByVal gelen As String)
        Dim r = gelen.Replace("ı", "i")
        Return r
    End Function
    ''' <summary>
    ''' Returns a SQL condition matching BASLIK rows of location ID or of any location LOKASYONALT
    ''' returns for it. ID 3 gives "(BASLIK.LOKASYONID=3 OR BASLIK.LOKASYONID IN (SELECT * FROM
    ''' LOKASYONALT(3)))".
    ''' </summary>
    Public Function lokasyon_sorgu(ByVal ID As Integer)
        lokasyon_sorgu = "(BASLIK.LOKASYONID=" & ID & " OR BASLIK.LOKASYONID IN (SELECT * FROM LOKASYONALT(" & ID & ")))"
    End Function
    ''' <summary>
    ''' Same condition on IPTALBASLIK.
    ''' </summary>
    Public Function lokasyon_sorgu_iptal(ByVal ID As Integer)
        lokasyon_sorgu_iptal = "(IPTALBASLIK.LOKASYONID=" & ID & " OR IPTALBASLIK.LOKASYONID IN (SELECT * FROM LOKASYONALT(" & ID & ")))"
    End Function
    ''' <summary>
    ''' Same condition on STOKMIKTAR's LOKASYON column.
    ''' </summary>
    Public Function lokasyon_sorgu_STOKMIKTAR(ByVal ID As Integer)
        lokasyon_sorgu_STOKMIKTAR = "(STOKMIKTAR.LOKASYON=" & ID & " OR STOKMIKTAR.LOKASYON IN (SELECT * FROM LOKASYONALT(" & ID & ")))"
    End Function
    ''' <summary>
    ''' Same condition on an unqualified LOKASYONID, so the query it goes into may have only one
    ''' such column in scope.
    ''' </summary>
    Public Function lokasyon_sorgu_cari(ByVal ID As Integer)
        lokasyon_sorgu_cari = "(LOKASYONID=" & ID & " OR LOKASYONID IN (SELECT * FROM LOKASYONALT(" & ID & ")))"
    End Function
    ''' <summary>
    ''' Produces exactly the same text as lokasyon_sorgu.
    ''' </summary>
    Public Function grup_sorgu(ByVal ID As Integer)
        grup_sorgu = "(BASLIK.LOKASYONID=" & ID & " OR BASLIK.LOKASYONID IN (SELECT * FROM LOKASYONALT(" & ID & ")))"
    End Function

    ''' <summary>
    ''' Checks a tax number after removing spaces. An empty value, a non-digit or a length other
    ''' than 10 or 11 gives False. Ten digits go to dbo.Vergi_no_dogrumu and eleven to
    ''' dbo.tc_kimlik_no_dogrumu, and any result other than the text "False" counts as valid.
    ''' </summary>
    Public Function FirmaVergiKontrol(ByVal gelen_vergi_no As String) As Boolean
        On Error Resume Next
        Dim DAL As New DAL
        Dim SQL As String

        Dim firma_vergi_numarasi As String = gelen_vergi_no.Replace(" ", "")


        If firma_vergi_numarasi <> "" Then
            ' The number is put into the SQL only after every character is known to be a digit.
            If Not firma_vergi_numarasi.All(AddressOf Char.IsDigit) Then
                Return False
            End If
            If Len(firma_vergi_numarasi) = 10 Then
                SQL = "Select dbo.Vergi_no_dogrumu(" & firma_vergi_numarasi & ") As Drm From BIRIM"
                If DAL.Degerver(SQL) = "False" Then

                    Return False
                Else
                    Return True
                End If
            ElseIf Len(firma_vergi_numarasi) = 11 Then

                SQL = "Select dbo.tc_kimlik_no_dogrumu(" & firma_vergi_numarasi & ") As Drm From BIRIM"
                If DAL.Degerver(SQL) = "False" Then
                    Return False

                Else
                    Return True

                End If
            Else
                Return False

            End If
        Else
            Return False

        End If

        Err.Clear()
    End Function
    Public Function internet_baglantisi_varmi() As Boolean
        ' AndAlso skips the ping when no network is available; the host comes from the
        ' InternetAdresi app setting.
        internet_baglantisi_varmi = My.Computer.Network.IsAvailable AndAlso (My.Computer.Network.Ping(Configuration.ConfigurationManager.AppSettings("InternetAdresi")) = True)
    End Function

End Module
