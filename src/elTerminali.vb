''' <summary>
''' Moves orders waiting in the TERMINAL table into GECICIBASLIK and GECICIFISDETAY, one MASAID at a
''' time. Gecici_Kaydet reads each header combination and skips tables listed in KAPALI. It then
''' builds a list of row hashtables (an optional new header, then one detail per line) and saves the
''' list through DAL.row_Save_TRANS. Barkoddan_ara resolves each line's barcode against STOKBARKOD,
''' and each line is also written to a kitchen file. When the save does not leave DA.E as "E", that
''' table's TERMINAL rows are deleted and its header total is recomputed.
''' </summary>
Public Class elTerminali

    ''' <summary>
    ''' On Error Resume Next skips any failing statement, and the final Err.Clear discards whatever
    ''' was raised, so nothing is reported to the caller.
    ''' </summary>
    Sub Gecici_Kaydet()
        On Error Resume Next
        Dim ANAFISID As Integer
        Dim GECICIID As Integer
        Dim CARIID As Integer
        Dim KISI As Integer


        Dim DA As New DAL
        Dim STOK As New Hashtable
        Dim DETAY As New Hashtable
        Dim MASAID, SATIR_NO, FISDETAYID, LOKASYONID, PERSONELID, MASALOKASYONID As Integer
        Dim SQL, SQL1 As String
        SQL = ""

        ANAFISID = 0
        GECICIID = 0
        LOKASYONID = 0
        MASALOKASYONID = 0
        CARIID = 0
        PERSONELID = 0
        KISI = 0
        ' Grouping gives one row per distinct header combination, so a table whose TERMINAL rows
        ' differ in these columns comes back more than once.
        SQL = "SELECT MASAID,GECICIID, ANAFISID, LOKASYONID, MASALOKASYONID,PERSONELID, CARIID, KISI FROM TERMINAL GROUP BY MASAID,GECICIID, ANAFISID, LOKASYONID, MASALOKASYONID,PERSONELID, CARIID, KISI"
        Dim DR As Data.SqlClient.SqlDataReader = DA.data_redaer(SQL)
        If DR.HasRows Then
            Do While DR.Read
                ' Each table's order gets its own header and lines.
                Dim liste As New ArrayList
                Dim urunler As New ArrayList
                Dim hash As New Hashtable
                MASAID = DR("MASAID")
                ' Exit Do ends the whole run. A zero MASAID, LOKASYONID or MASALOKASYONID
                ' therefore leaves every later row unprocessed, unlike the Continue Do used for
                ' closed tables.
                If MASAID = 0 Then
                    Exit Do
                End If
                GECICIID = DR("GECICIID")


                ANAFISID = DR("ANAFISID")


                LOKASYONID = DR("LOKASYONID")
                If LOKASYONID = 0 Then
                    Exit Do
                End If
                MASALOKASYONID = DR("MASALOKASYONID")
                If MASALOKASYONID = 0 Then
                    Exit Do
                End If
                PERSONELID = DR("PERSONELID")
                CARIID = DR("CARIID")
                KISI = DR("KISI")
                If CARIID = 0 Then
                    CARIID = _PESINSATISCARIKODU_
                End If
                If PERSONELID = 0 Then
                    PERSONELID = personel_ID
                End If
                SQL1 = "SELECT COUNT(MASAID) AS ADET FROM KAPALI WHERE MASAID = " & MASAID
                ' A table open at a till keeps its orders for a later run; the other tables go on.
                If DA.varmi(SQL1, DAL.varmi_tip.sayi_kontrol) = True Then
                    Continue Do
                End If

                ' With no temporary header yet, a GECICIBASLIK hash with ID 0 and IS = KAYIT goes
                ' first in liste. If ANAFISID is also 0, a BASLIK row is inserted before that and
                ' its SCOPE_IDENTITY becomes ANAFISID.
                If GECICIID = 0 Then
                    If ANAFISID = 0 Then
                        ANAFISID = DA.kaydet_Satir_ver("INSERT INTO BASLIK (NOTU) VALUES ('') SELECT ID FROM BASLIK WHERE  ID = SCOPE_IDENTITY()")
                    End If
                    hash.Add("ID", GECICIID)
                    hash.Add("TABLO", "GECICIBASLIK")

                    hash.Add("LOKASYONID", LOKASYONID)
                    hash.Add("MASAID", MASAID)
                    hash.Add("MASALOKASYONID", MASALOKASYONID)
                    hash.Add("CARIID", CARIID)

                    hash.Add("TARIH", Date.Now)
                    hash.Add("INDIRIMTUTAR", 0)
                    hash.Add("PERSONELID", PERSONELID)
                    hash.Add("NOTU", "")
                    hash.Add("ODENEN", 0)
                    hash.Add("TUTAR", 0)
                    hash.Add("ANAFISID", ANAFISID)
                    hash.Add("KASANO", KASANO)
                    hash.Add("KISI", KISI)
                    hash.Add("IS", "KAYIT")


                    liste.Add(hash)

                End If
                urunler.Clear()
                SQL = "SELECT BARKOD,MIKTAR,ADI,FIYAT,SANDALYE,YEMEKNOTU FROM TERMINAL WHERE MASAID =" & MASAID
                Dim DR1 As Data.SqlClient.SqlDataReader = DA.data_redaer(SQL)
                Dim URUN As satir

                If DR1.HasRows Then
                    Do While DR1.Read
                        URUN = New satir
                        Barkoddan_ara(URUN, DR1("BARKOD"), PERSONELID, DR1("MIKTAR"), DR1("ADI"), DR1("FIYAT"), DR1("SANDALYE"), DR1("YEMEKNOTU"))
                        ' A barcode no longer in the stock leaves the line empty; it is not added.
                        If URUN.STOKID <> 0 Then urunler.Add(URUN)
                    Loop
                End If
                DR1.Close()


                Dim MUTFAK_DOSYA = New dosya
                ' The kitchen file is headed with "parent : location" for the LOKASYON whose ID
                ' equals MASAID, and with the CARI name of PERSONELID.
                MUTFAK_DOSYA.yeni(DA.Degerver("SELECT LOKASYON_1.ADI + ' : ' + LOKASYON.ADI AS ADI FROM LOKASYON LEFT OUTER JOIN LOKASYON AS LOKASYON_1 ON LOKASYON.USTID = LOKASYON_1.ID WHERE LOKASYON.ID =" & MASAID), DA.Degerver("SELECT ADI FROM CARI WHERE ID =" & PERSONELID))

                For Z = 0 To urunler.Count - 1
                    Dim URUN1 = New satir
                    URUN1 = urunler(Z)

                    URUN1.YAZ_mutfak(MUTFAK_DOSYA)

                    ' A new header gets its details from hasTableVer, while an existing header
                    ' gets hasTableVer_Terminal with GECICIID passed in.
                    If GECICIID = 0 Then

                        liste.Add(URUN1.hasTableVer("GECICIFISDETAY"))

                    Else

                        liste.Add(URUN1.hasTableVer_Terminal("GECICIFISDETAY", GECICIID))

                    End If
                Next

                DA.row_Save_TRANS(liste)

                ' DA.E carries the save result. A new header's ID is taken from it, and the value
                ' "E" skips the delete and the total update, so the TERMINAL rows stay for another
                ' run.
                If GECICIID = 0 Then
                    GECICIID = DA.E
                End If
                If DA.E <> "E" Then
                    DA.kaydet_Satir("DELETE FROM TERMINAL WHERE MASAID=" & MASAID)
                    ' TUTAR becomes the sum of the detail TUTAR plus the sum of EKFIYATTOPLAMI for
                    ' FISID = GECICIID. For example, lines of 10 and 15 with extras totalling 3
                    ' give 28.
                    DA.kaydet_Satir("UPDATE GECICIBASLIK SET TUTAR = (SELECT SUM(TUTAR) + SUM(EKFIYATTOPLAMI) AS TOPLAM FROM GECICIFISDETAY  WHERE (FISID = " & GECICIID & ")) WHERE(ID = " & GECICIID & ")")

                End If


            Loop
        End If
        DR.Close()
        Err.Clear()
    End Sub

    ''' <summary>
    ''' Looks up one barcode and fills URUN with its stock ID, VAT, discount, points, department and
    ''' printer, while the name, quantity and price come from the TERMINAL row.
    ''' </summary>
    Private Sub Barkoddan_ara(ByVal URUN As satir, ByVal gelen_barkod As String, ByVal _personel_id As Integer, ByVal MIKTAR As Double, ByVal ADI As String, ByVal yeni_fiyat As Double, ByVal SANDALYE As Integer, ByVal YEMEKNOTU As String)
        On Error Resume Next
        Dim DA As New DAL
        Dim EKSIZ_BARKOD As String
        Dim CARPAN As Double
        Dim TUTAR As Double
        Dim DR As SqlClient.SqlDataReader
        Dim SQL As String


        Dim Fiyat As Double
        Dim TEMIZLE(0) As String
        Dim KREDIKARTI As Double = 0
        Dim TEMPid As Object
        EKSIZ_BARKOD = gelen_barkod

        ' The price column is chosen by personel_fiyat_ADI, which is spliced into the SQL as a
        ' column name; quotes in the barcode are doubled.
        SQL = "SELECT STOK.ID, STOK.ADI, STOKBARKOD.BARKOD, BIRIM.CARPAN, STOKBARKOD.BIRIMID, STOKBARKOD." & personel_fiyat_ADI & " AS FIYAT, DEPARTMAN.KDV, STOK.INDIRIM, STOK.PUAN, DEPARTMAN.ID AS DEPID, STOKGRUP.ADI AS GRUPADI, STOKGRUP.YAZICI FROM STOKGRUP RIGHT OUTER JOIN STOK ON STOKGRUP.ID = STOK.STOKGRUPID LEFT OUTER JOIN BIRIM RIGHT OUTER JOIN STOKBARKOD ON BIRIM.ID = STOKBARKOD.BIRIMID ON STOK.ID = STOKBARKOD.STOKID LEFT OUTER JOIN DEPARTMAN ON STOK.DEPARTMANID = DEPARTMAN.ID WHERE (STOKBARKOD.BARKOD = '" & Replace(EKSIZ_BARKOD, "'", "''") & "')"

        DR = DA.data_redaer(SQL)

        Dim EK() As String
        Dim positions As String

        If DR.HasRows Then

            Do While DR.Read

                ' Each matching row overwrites URUN, so when several rows match, the last one read
                ' wins.
                URUN.STOKID = DR("ID").ToString
                URUN.BARKOD = EKSIZ_BARKOD

                CARPAN = 1
                URUN.ADI = ADI

                URUN.CARPAN = DR("CARPAN").ToString
                URUN.YON = -1
                URUN.MIKTAR = MIKTAR

                ' CARPAN is fixed at 1 here, so FIYAT equals the terminal price; the unit
                ' multiplier is only stored in URUN.CARPAN.
                URUN.FIYAT = CARPAN * yeni_fiyat

                URUN.KDV = DR("KDV").ToString
                URUN.INDIRIM = DR("INDIRIM").ToString

                URUN.PUAN = DR("PUAN").ToString

                URUN.DURUM = 0
                URUN.DEPARTMANID = DR("DEPID").ToString
                URUN.YAZICI = DR("YAZICI").ToString
                URUN.YAZILDI = 0
                URUN.PersonelID_Al = _personel_id
                URUN.SANDALYE = SANDALYE
                If YEMEKNOTU <> "" Then
                    ' YEMEK ADETİNİ BOLUYORUM.....
                    TEMIZLE = Strings.Split(YEMEKNOTU, "/*")
                    For I = 0 To UBound(TEMIZLE)

                        Dim Miktar_Parca() As String
                        Miktar_Parca = Strings.Split(TEMIZLE(I).ToString & "{", "{")
                        URUN.EKADI = Miktar_Parca(0) & "                           ~" & Miktar_Parca(1).ToString().Replace("}", "").Trim
                    Next
                End If


            Loop

        End If
        DR.Close()
    End Sub

End Class
