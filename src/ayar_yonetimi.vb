' Holds three helpers. acilisMiktar records a product's opening quantity as a header plus detail
' line, saved in one call to DAL.row_Save_TRANS. bsn resets form inputs recursively, groups
' ListView items, splits a count into a divisor pair, and keeps an MD5 token in a hidden log file
' compared at construction. cariBilgileri runs a customer query whenever its ID or KARTNO is set
' and writes the result into shared globals. Its lookups therefore overwrite whatever an earlier
' lookup left there.
Imports System.IO
Imports System.Data.SqlClient
Imports System.Security.Cryptography


''' <summary>
''' Callers fill the _S fields before calling kaydet; id receives the saved key afterwards.
''' </summary>
Public Class acilisMiktar
    Public Lokasyon_S As Integer

    Public Fiyat_S As Decimal
    Public Alis_Fiyati_S As Decimal
    Public Adet_S As Decimal
    Public stokid_S As Integer
    Public barkod_S As String
    Public Kdv_S As Integer
    Public id As Integer
    ''' <summary>
    ''' On Error Resume Next means any failing statement is skipped silently, so a failed save or a
    ''' non-numeric result leaves id at its previous value rather than raising.
    ''' </summary>
    Public Sub kaydet()
        On Error Resume Next
        Dim grs_dal As New DAL
        Dim Stoklar As Hashtable
        Dim detaylar As Hashtable
        Dim detaylar_()
        Dim ArrayList As New ArrayList

        Stoklar = New Hashtable
        detaylar = New Hashtable
        ' ID 0 with IS "KAYIT" marks this header as a new record; it is added to the list before
        ' the detail so the pair goes through one row_Save_TRANS call.
        Stoklar.Add("ID", 0)
        Stoklar.Add("TABLO", "BASLIK")
        Stoklar.Add("LOKASYONID", Lokasyon_S)
        Stoklar.Add("MASAID", "0")
        Stoklar.Add("MASALOKASYONID", "0")
        Stoklar.Add("CARIID", genleDegiskenler._PESINSATISCARIKODU_)
        Stoklar.Add("TARIH", Date.Now.Date)
        Stoklar.Add("INDIRIMTUTAR", "0")
        Stoklar.Add("PERSONELID", genleDegiskenler.personel_ID)
        ' TUTAR is quantity times sale price, e.g. 3 × 2.50 = 7.50, and is written identically on
        ' the detail row.
        Stoklar.Add("TUTAR", Me.Adet_S * Me.Fiyat_S)
        Stoklar.Add("NOTU", genleDegiskenler.dil_Sec.MsgBox_Mesaj(stokFRM, "acilis"))
        Stoklar.Add("IS", "KAYIT")
        ArrayList.Add(Stoklar)

        detaylar.Add("ID", "")
        detaylar.Add("TABLO", "FISDETAY")
        ' FISID carries the marker string "FOREGEN_KEY" instead of a real header id, since the
        ' header does not exist yet when the list is built.
        detaylar.Add("FISID", "FOREGEN_KEY")
        detaylar.Add("STOKID", Me.stokid_S)
        detaylar.Add("BARKOD", Me.barkod_S)
        detaylar.Add("CARPAN", "1")
        detaylar.Add("YON", "1")
        detaylar.Add("MIKTAR", Me.Adet_S)
        detaylar.Add("FIYAT", Me.Fiyat_S)
        detaylar.Add("TUTAR", Me.Adet_S * Me.Fiyat_S)
        detaylar.Add("KDV", Me.Kdv_S)
        detaylar.Add("INDIRIM", 0)
        detaylar.Add("PUAN", "0")
        detaylar.Add("DURUM", "1")
        detaylar.Add("DEPARTMANID", "1")
        detaylar.Add("ASILFIYAT", Me.Fiyat_S)
        detaylar.Add("EKFIYATTOPLAMI", "0")
        detaylar.Add("PERSONELID", genleDegiskenler.personel_ID)
        detaylar.Add("ISLEMTURU", 1)
        detaylar.Add("IS", "KAYIT")


        ArrayList.Add(detaylar)
        Call grs_dal.row_Save_TRANS(ArrayList)
        ' grs_dal.E holding "E" is treated as failure and gives id 0; any other value is converted
        ' to the new key.
        If grs_dal.E <> "E" Then
            Me.id = CInt(grs_dal.E)
        Else
            Me.id = 0
        End If
        Err.Clear()
    End Sub
End Class

Public Class bsn

    ''' <summary>
    ''' When lkm.log is missing it is created with the hash of an empty input. Otherwise its content
    ''' is compared with the hash of _CpuId, and on mismatch it is rewritten only if kayit_karmi
    ''' returns "True".
    ''' </summary>
    Sub New()
        If Not (File.Exists(genleDegiskenler.resim_yolu & "zxdw\lkm.log")) Then
            klasor_gizle()
        Else
            If deger_ver() <> emexyap(genleDegiskenler._CpuId) Then
                Dim dbl As New DAL
                If dbl.kayit_karmi() = "True" Then
                    klasor_gizle(genleDegiskenler._CpuId)

                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' frm is late-bound so both forms and container controls can be passed in the recursive calls.
    ''' Tab pages and split panels derive from Panel, so the Panel branch walks them.
    ''' </summary>
    Public Sub doldur_text(ByVal frm As Object)
        Dim nesne As Control
        For Each nesne In frm.Controls
            If TypeOf nesne Is TextBox Then
                doldur_textbox(nesne)
            ElseIf TypeOf nesne Is ComboBox Then
                doldur_combo(nesne)
            ElseIf TypeOf nesne Is MaskedTextBox Then
                doldur_maskTex(nesne)
            ElseIf TypeOf nesne Is DateTimePicker Then
                doldur_tarih(nesne)
            ElseIf TypeOf nesne Is NumericUpDown Then
                doldur_N_textbox(nesne)
            ElseIf TypeOf nesne Is CheckBox Then
                doldur_checkBox(nesne)
            ElseIf TypeOf nesne Is TableLayoutPanel Then
                doldur_text(nesne)
            ElseIf TypeOf nesne Is GroupBox Then
                doldur_text(nesne)
            ElseIf TypeOf nesne Is Panel Then
                doldur_text(nesne)
            ElseIf TypeOf nesne Is FlowLayoutPanel Then
                doldur_text(nesne)
            ElseIf TypeOf nesne Is TabControl Then
                doldur_text(nesne)
            ElseIf TypeOf nesne Is SplitContainer Then
                doldur_text(nesne)
            End If

        Next
    End Sub
    Private Sub doldur_textbox(ByRef gelen As TextBox)
        gelen.Text = ""
    End Sub
    Private Sub doldur_N_textbox(ByRef gelen As NumericUpDown)
        ' Negative minimums reset to 0 instead, e.g. Minimum 5 gives 5, Minimum -10 gives 0.
        If gelen.Minimum >= 0 Then
            gelen.Value = gelen.Minimum
        Else
            gelen.Value = 0
        End If
    End Sub
    Private Sub doldur_combo(ByRef gelen As ComboBox)
        ' Empty combos are left untouched because setting index 0 on no items would throw.
        If gelen.Items.Count > 0 Then
            gelen.SelectedIndex = 0
        End If
    End Sub
    Private Sub doldur_maskTex(ByRef gelen As MaskedTextBox)
        gelen.Text = ""
    End Sub
    Private Sub doldur_checkBox(ByRef gelen As CheckBox)
        gelen.Checked = False
    End Sub
    Private Sub doldur_tarih(ByRef gelen As DateTimePicker)
        gelen.Value = Date.Now
    End Sub
    ''' <summary>
    ''' Returns two divisors of Gelen as "a-b", taken from the middle of its sorted divisor list.
    ''' Certain inputs are first raised to a listed value, e.g. 21 or 22 become 24.
    ''' </summary>
    Public Function enBuyukOrtakBolen(ByVal Gelen As Long) As String
        Dim sayac As Integer
        Dim olm_dgr As Integer = 0
        Select Case Gelen
            Case 0
                Gelen = 1
            Case 3
                Gelen = 4
            Case 21, 22
                Gelen = 24
            Case 26
                Gelen = 27
            Case 33, 34
                Gelen = 35
            Case 37, 38, 39
                Gelen = 40
            Case 43, 44
                Gelen = 45
            Case 46
                Gelen = 47
        End Select
        Dim olmayanBolen As New ArrayList
        ' Şimdi der ki ; gelen sayı karekökü yoksa Tam Kare sayı değildir.
        Dim btq, btr As Integer

        Dim atla As String
        Dim grim As String

        ' A perfect square returns its root twice, e.g. 16 gives "4-4"; a non-integer root
        ' normally leaves a remainder and falls through.
        atla = Math.Sqrt(Gelen)
        If Gelen Mod atla = 0 Then
            grim = atla
            Return atla & "-" & grim
        End If
        olmayanBolen.Clear()
        For sayac = 1 To Gelen
            If Gelen Mod sayac = 0 Then
                olmayanBolen.Add(sayac)
            End If
        Next


        ' Exactly two divisors means Gelen is prime. Divisors of Gelen+1 are then appended to the
        ' same list, so 7 yields [1,1,2,4,7,8] after sorting.
        If olmayanBolen.Count = 2 Then
            Gelen = Gelen + 1
            olm_dgr = 1
            For sayac = 1 To Gelen
                If Gelen Mod sayac = 0 Then
                    olmayanBolen.Add(sayac)
                End If
            Next
        End If

        btq = 0
        btr = olmayanBolen.Count - 1
        olmayanBolen.Sort()
        ' Each pass removes the smallest and largest entry until two remain. For 12:
        ' [1,2,3,4,6,12] → [2,3,4,6] → [3,4], giving "3-4"; for 7 the result is "2-4".
        For sayac = 0 To olmayanBolen.Count - 1
            If olmayanBolen.Count > 2 Then
                olmayanBolen.RemoveAt(btq)
                btr = btr - 1
            End If


            If olmayanBolen.Count <= 2 Then
                Exit For
            End If

            olmayanBolen.RemoveAt(btr)
            btr = btr - 1

        Next

        Dim sonuc As String
        sonuc = olmayanBolen.Item(0) & "-" & olmayanBolen.Item(1)

        Return sonuc

    End Function
    ''' <summary>
    ''' Items are grouped by the text of one subitem; a group whose Name matches is reused,
    ''' otherwise a left-aligned group named and titled with that text is created.
    ''' </summary>
    Public Sub GroupListView(ByRef lstV As ListView, ByVal SubItemIndex As Short)
        Dim blnYeniGrup As Boolean = True
        Dim lstItem As ListViewItem, grup As ListViewGroup, Deger As String

        For Each lstItem In lstV.Items
            Deger = lstItem.SubItems(SubItemIndex).Text
            For Each grup In lstV.Groups
                If grup.Name = Deger Then
                    lstItem.Group = grup
                    blnYeniGrup = False
                End If
            Next
            If blnYeniGrup Then
                Dim YeniGrp As New ListViewGroup(Deger, Deger)
                YeniGrp.HeaderAlignment = HorizontalAlignment.Left
                lstV.Groups.Add(YeniGrp)
                lstItem.Group = YeniGrp
            End If
            ' The flag is reset per item so one match does not stop later items from creating
            ' their own groups.
            blnYeniGrup = True
        Next
    End Sub

    ''' <summary>
    ''' Metod Adi                  : emexyap()
    ''' Parametreler               : ByVal yazi As String = Encyrption edilecek olan yazi
    ''' Donus Degeri               : As String = encyrption yazi
    ''' </summary>
    Public Function emexyap(ByVal yazi As String) As String
        Try
            ' The globals _AD_ and _VERGINO_ are appended before hashing, so the same input gives
            ' a different token when either value changes.
            yazi = yazi & _AD_ & _VERGINO_
            Dim hasherMD5 As New MD5CryptoServiceProvider
            Dim byHashedData() As Byte = System.Text.Encoding.ASCII.GetBytes(yazi)
            Dim byHash() As Byte = hasherMD5.ComputeHash(byHashedData)
            Dim stringSize As Integer = CInt(byHash.Length * 2 + byHash.Length / 8)
            Dim result As New Text.StringBuilder(stringSize)
            Dim i As Integer
            ' Each of the 16 hash bytes becomes two uppercase hex digits with no separators,
            ' giving a 32-character string.
            For i = 0 To byHash.Length - 1
                result.Append(BitConverter.ToString(byHash, i, 1))
            Next i
            Dim tempStr As String = result.ToString().TrimEnd(New Char(0) {" "C})
            Return tempStr
        Catch ex As Exception
            ' Any exception yields "0" rather than propagating to the constructor.
            Return "0"
        End Try
    End Function
    ''' <summary>
    ''' deger only selects the input: empty hashes "", anything else hashes _CpuId, not deger
    ''' itself.
    ''' </summary>
    Public Sub klasor_gizle(Optional ByVal deger As String = "")
        On Error Resume Next
        Dim w As New dosya
        If Not My.Computer.FileSystem.DirectoryExists(resim_yolu & "zxdw") Then
            My.Computer.FileSystem.CreateDirectory(resim_yolu & "zxdw")
        End If
        Dim enc As New DirectoryInfo(resim_yolu & "zxdw")
        ' Assigning Hidden replaces the folder's existing attribute set rather than adding to it.
        enc.Attributes = FileAttributes.Hidden
        If File.Exists(resim_yolu & "zxdw\lkm.log") = True Then File.Delete(resim_yolu & "zxdw\lkm.log")
        If deger = "" Then
            w.dosyala(resim_yolu & "zxdw\lkm.log", emexyap(""))
        Else
            w.dosyala(resim_yolu & "zxdw\lkm.log", emexyap(_CpuId))
        End If
    End Sub

    Public Function deger_ver() As String

        ' No error handling here; the constructor only calls this after confirming the file
        ' exists.
        Dim sistem As New FileStream(resim_yolu & "zxdw\lkm.log", FileMode.Open, FileAccess.Read)
        Dim mys As New StreamReader(sistem)
        ' The reader is recreated with the Windows-1254 code page, and the result is trimmed so
        ' trailing whitespace does not break the hash comparison.
        mys = New StreamReader(sistem, System.Text.Encoding.GetEncoding("windows-1254"))
        Dim kay As String = mys.ReadToEnd().ToString().Trim
        mys.Close()
        deger_ver = kay
    End Function

End Class


''' <summary>
''' Setting ID or KARTNO immediately runs a lookup, so assignment order matters: the last property
''' set decides which customer the shared globals describe.
''' </summary>
Public Class cariBilgileri
#Region "Cari Bilgileri"
    Private dbl As New DAL
    Private _ID As Integer
    Private _KARTNO As String
    Public CARIID As Integer
    Public CARIADI As String

    Public Property ID() As Object
        Get
            Return _ID
        End Get
        Set(ByVal Value As Object)
            _ID = Value
            bul()
        End Set
    End Property
    Public Property KARTNO() As Object
        Get
            Return _KARTNO
        End Get
        Set(ByVal Value As Object)
            _KARTNO = Value
            bul_Kartno()
        End Set
    End Property
    ''' <summary>
    ''' Looks up a customer by card number and fills CARIID, CARIADI and the shared cari_ globals.
    ''' Quotes in _KARTNO are doubled before being placed in the SQL text.
    ''' </summary>
    Private Sub bul_Kartno()
        On Error Resume Next
        ' The RIGHT OUTER JOIN keeps customers with no account movements, whose BAKIYE then sums
        ' to 0 through ISNULL. Balance is credits minus debits.
        Dim sorgu As String = "SELECT CARI.ID,CARI.ADI,CARI.MUSTERIKARTNO, ISNULL(CARI.RESIM,'') AS RESIM," &
                        "CARI.INDIRIM,CARI.DOGUMTARIHI,CARI.EVLILIKTARIHI,CARI.LIMIT, " &
                        "SUM(ISNULL(CARIHESAP.ALACAK, 0)- ISNULL(CARIHESAP.BORC, 0)) AS BAKIYE " &
                        "FROM CARIHESAP RIGHT OUTER JOIN CARI ON CARIHESAP.CARIID = CARI.ID " &
                        "WHERE(CARI.MUSTERIKARTNO = '" & Replace(_KARTNO, "'", "''") & "') " &
                        "GROUP BY CARI.INDIRIM,CARI.DOGUMTARIHI,CARI.EVLILIKTARIHI,CARI.LIMIT,CARI.RESIM, " &
                        "CARI.ID,CARI.ADI,CARI.MUSTERIKARTNO"

        Dim dw As SqlDataReader
        dw = dbl.data_redaer(sorgu)
        If dw.HasRows Then
            ' If several customers share a card number, the last row read wins.
            While dw.Read
                cari_INDIRIM = dw("INDIRIM")
                If bugun_yildonumu(dw("DOGUMTARIHI")) Then
                    DOGUMTARIHI = dil_Sec.MsgBox_Mesaj(cariSec, "dogumgunu")
                Else
                    DOGUMTARIHI = ""
                End If
                If bugun_yildonumu(dw("EVLILIKTARIHI")) Then
                    EVLILIKTARIHI = dil_Sec.MsgBox_Mesaj(cariSec, "evlilikgunu")
                Else
                    EVLILIKTARIHI = ""
                End If
                cari_LIMIT = dw("LIMIT")
                cari_BAKIYE = dw("BAKIYE")
                cari_resim = dw("RESIM")
                CARIID = dw("ID")
                CARIADI = dw("ADI")
                cari_MUSTERIKARTNO = dw("MUSTERIKARTNO")
            End While
            If Me.CARIID <> _PESINSATISCARIKODU_ Then
            End If
        Else
            ' No match resets the globals and CARIID to 0, with a limit of 5000000000000 and
            ' balance 0.
            DOGUMTARIHI = ""
            EVLILIKTARIHI = ""
            cari_LIMIT = 5000000000000
            cari_BAKIYE = 0
            cari_INDIRIM = 0
            cari_resim = ""
            Me.CARIID = 0
            Me.CARIADI = ""
            cari_MUSTERIKARTNO = ""
        End If
        dw.Close()
        ' Errors suppressed by Resume Next are logged once here with a method-specific prefix.
        If Err.Number <> 0 Then
            Dim E As New Errorr
            E.WriteLog("caribilgi_bul_kar_no" & Err.Description, "")
        End If
        Err.Clear()
    End Sub
    ''' <summary>
    ''' Looks up by _ID without changing CARIID or CARIADI. Zero or the cash-sale customer code
    ''' skips the query and loads defaults.
    ''' </summary>
    Private Sub bul()
        'cari ID ye gore bakiye getirir.
        On Error Resume Next
        If Me._ID <> _PESINSATISCARIKODU_ And Me._ID <> 0 Then
            Dim sorgu As String =
"SELECT CARI.MUSTERIKARTNO,ISNULL(CARI.RESIM,'') AS RESIM," &
"CARI.INDIRIM,CARI.DOGUMTARIHI,CARI.EVLILIKTARIHI,CARI.LIMIT, " &
"SUM(ISNULL(CARIHESAP.ALACAK, 0)- ISNULL(CARIHESAP.BORC, 0)) AS BAKIYE " &
"FROM CARIHESAP RIGHT OUTER JOIN CARI ON CARIHESAP.CARIID = CARI.ID " &
"AND (dbo.CARIHESAP.ODEMETIPI <> 8) AND (dbo.CARIHESAP.ODEMETIPI <> 11) " &
"WHERE (CARI.ID = " & _ID & ") " &
"GROUP BY CARI.INDIRIM,CARI.DOGUMTARIHI,CARI.EVLILIKTARIHI,CARI.LIMIT,CARI.RESIM,CARI.MUSTERIKARTNO"

            Dim dw As SqlDataReader
            dw = dbl.data_redaer(sorgu)
            If dw.HasRows Then
                While dw.Read
                    cari_INDIRIM = dw("INDIRIM")
                    If bugun_yildonumu(dw("DOGUMTARIHI")) Then
                        DOGUMTARIHI = dil_Sec.MsgBox_Mesaj(cariSec, "dogumgunu")
                    Else
                        DOGUMTARIHI = ""
                    End If
                    If bugun_yildonumu(dw("EVLILIKTARIHI")) Then
                        EVLILIKTARIHI = dil_Sec.MsgBox_Mesaj(cariSec, "evlilikgunu")
                    Else
                        EVLILIKTARIHI = ""
                    End If
                    cari_LIMIT = dw("LIMIT")
                    cari_BAKIYE = dw("BAKIYE")
                    cari_resim = dw("RESIM")
                    cari_MUSTERIKARTNO = dw("MUSTERIKARTNO")
                End While
            Else
                DOGUMTARIHI = ""
                EVLILIKTARIHI = ""
                cari_LIMIT = 5000000000000
                cari_BAKIYE = 0
                cari_INDIRIM = 0
                cari_resim = ""
                cari_MUSTERIKARTNO = ""
            End If
            dw.Close()
        Else
            DOGUMTARIHI = ""
            EVLILIKTARIHI = ""
            cari_LIMIT = 5000000000000
            cari_BAKIYE = 0
            cari_INDIRIM = 0
            cari_resim = ""
            cari_MUSTERIKARTNO = ""
        End If
        ' Errors are logged with the "cariBilgi_bul" prefix, and Err is cleared so callers see no
        ' error.
        If Err.Number <> 0 Then
            Dim E As New Errorr
            E.WriteLog("cariBilgi_bul" & Err.Description, "")
        End If
        Err.Clear()
    End Sub
#End Region
End Class
