' Records cancellations, splits order rows and handles barcode and quantity entry for the sales
' form. IPTAL_Kaydet and IPTAL_KaydetSatir build an ArrayList whose first element is a header
' Hashtable, followed by row Hashtables, and hand it to DAL.row_Save_TRANS. The row Hashtables
' come from every row or from one given row. Splitting moves the selected rows through the shared
' genleDegiskenler.bolunenler list: they are removed, the remaining rows are stored temporarily,
' and then the split rows are rebuilt on the panel. Key presses build _okunan_barkod until Enter,
' and the WF worker fills HS, which adet_TextChanged searches to turn typed text into a key.
Partial Public Class satisEkrani
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves every row on the panel as one cancellation. Errors are skipped by On Error Resume Next
    ''' and logged once at the end. A failed save exits before that log and leaves _iptal_sebebi
    ''' set.
    ''' </summary>
    Private Sub IPTAL_Kaydet(ByVal Masaid As Integer, ByVal MasaLokasyon_Id As Integer)
        On Error Resume Next
        Dim veri As New DAL
        Dim cariID, saticiID As String
        Dim ARR As New ArrayList
        Dim BODY As New Hashtable
        Dim HEADER As New Hashtable
        Dim HEADER_OLD As New Hashtable
        ' A Nothing or empty Tag compares equal to "" in VB, so the customer falls back to the
        ' cash-sale code and the seller falls back to the current staff ID.
        cariID = CType(musteri_Sec.Tag, String)
        saticiID = CType(saticiSec.Tag, String)
        If cariID = "" Then cariID = CType(genleDegiskenler._PESINSATISCARIKODU_, String)
        If saticiID = "" Then saticiID = CType(genleDegiskenler.personel_ID, String)

        ' An existing temporary header is deleted from GECICIBASLIK first and the IDs are reset,
        ' so the header below always goes out with ID and FISID 0.
        If _ID <> 0 Then
            '  ESKI FIS BASLIGI SILINIYOR
            HEADER_OLD.Add("ID", _ID)
            veri.row_Save("GECICIBASLIK", HEADER_OLD, DAL.Tur.Sil)
            _ID = 0
            _ANA_FIS_ID = 0
        End If

        ' YENI FIS BASLIGI EKLENIYOR
        HEADER.Add("ID", _ID)
        HEADER.Add("TABLO", "IPTALBASLIK")
        HEADER.Add("FISID", _ID)
        HEADER.Add("LOKASYONID", genleDegiskenler.LOKASYONID)
        HEADER.Add("MASAID", Masaid)
        HEADER.Add("MASALOKASYONID", MasaLokasyon_Id)
        HEADER.Add("CARIID", cariID)
        HEADER.Add("TARIH", _Tarih)
        HEADER.Add("INDIRIMTUTAR", D_urunler_iskonto_toplam)
        HEADER.Add("PERSONELID", saticiID)
        HEADER.Add("NOTU", notText.Text)
        HEADER.Add("ODENEN", D_urunler_odenen_toplam)
        ' The stored amount is net of the discount. For example, a total of 120 with a discount of
        ' 20 gives 100.
        HEADER.Add("TUTAR", D_urunler_toplam - D_urunler_iskonto_toplam)
        HEADER.Add("KASANO", genleDegiskenler.KASANO)
        HEADER.Add("IPTALSEBEBI", _iptal_sebebi)

        ' An empty person count is saved as "1".
        If KisiBTN.Text = "" Then
            HEADER.Add("KISI", "1")
        Else
            HEADER.Add("KISI", KisiBTN.Text)
        End If
        HEADER.Add("IS", "KAYIT")
        ARR.Add(HEADER)
        ' The header was added first, so each row's Hashtable follows it in ARR, tagged with the
        ' IPTALFISDETAY table.
        For Each mykontrol As Control In urunlerPaneli.Controls
            Dim str As New satir
            str = CType(mykontrol, satir)
            ' SATIRLAR EKLENIYOR
            ARR.Add(str.hasTableVer("IPTALFISDETAY"))

        Next
        ' SATIRLARI KAYDETMEK IÇIN GITTIGI YER
        veri.row_Save_TRANS(ARR)

        ' row_Save_TRANS reports failure through veri.E. In that case the rows stay on screen and
        ' yeni_ekran is not called.
        If veri.E = "E" Then
            ' FIS KAYDEDILEMEDIGI  ICIN 
            Using OtomatikMesaj
                OtomatikMesaj.ekran_mesaji = "kayityapilamadi"
                OtomatikMesaj.ShowDialog()
            End Using
            Exit Sub
        End If

        yeni_ekran()
        ' Err.Description holds only the most recent error skipped by Resume Next.
        If Err.Number <> 0 Then
            Dim LOGYAZ As New Errorr
            LOGYAZ.WriteLog(Me.Name & "_IPTAL_kaydet" & Err.Description, "")
        End If
        ' The reason is cleared so the next cancellation does not reuse it.
        _iptal_sebebi = ""
        Err.Clear()
    End Sub

    ''' <summary>
    ''' The paid total must parse as a Double. Once anything has been paid, cancelling the whole
    ''' bill is disabled.
    ''' </summary>
    Private Sub urunler_odenen_toplam_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles urunler_odenen_toplam.TextChanged
        If CType(urunler_odenen_toplam.Text.ToString, Double) > 0 Then
            iptal_adisyon.Enabled = False
        Else
            iptal_adisyon.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Runs in two passes. The first pass copies the selected rows' values into the shared list.
    ''' The second pass disposes those rows.
    ''' </summary>
    Private Sub bol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bol.MouseDown
        On Error Resume Next
        For Each mykontrol As Control In urunlerPaneli.Controls

            Dim str As satir
            str = TryCast(mykontrol, satir)
            If str.secim Then
                genleDegiskenler.bolunenler.Add(str.Deger_ver("", 0))
            End If
        Next
        ' Disposing a control removes it from urunlerPaneli.Controls, so this pass walks a ToList
        ' copy rather than the live collection.
        For Each mykontrol As Control In urunlerPaneli.Controls.Cast(Of Control)().ToList()

            Dim str As satir
            str = TryCast(mykontrol, satir)

            If str.secim Then
                str.Dispose()
            End If
        Next
        urunlerPaneli.Tag = 0
        urunlerPaneli.TabStop = Not urunlerPaneli.TabStop
        ' The order matters here. Totals are recomputed for the remaining rows, those rows are
        ' stored and the screen is reset, and only then are the split rows added back to the same
        ' panel.
        toplam_al()
        bolunmeyenleri_gecici_kaydet()

        bolunenleriAl()

        adet.Focus()
        If Err.Number <> 0 Then
            Dim LOGYAZ As New Errorr
            LOGYAZ.WriteLog(Me.Name & "_bol" & Err.Description, "")
        End If
        Err.Clear()
    End Sub
    ''' <summary>
    ''' With no rows left, only fis_barkod_sayi is cleared. Otherwise a table must be chosen and
    ''' Gecici_Kaydet must succeed before yeni_ekran runs.
    ''' </summary>
    Public Sub bolunmeyenleri_gecici_kaydet()
        Dim ALICI As New cariBilgileri
        If urunlerPaneli.Controls.Count = 0 Then
            fis_barkod_sayi.Clear()
        Else

            ' The padding guarantees masaID(1) exists. For example, Tag "12~~3" becomes
            ' "12~~3~~~~", giving "12", "3", "", "". Tag "0~~0" gives masaID(0) "0", which means
            ' no table.
            Dim masaID As String() = Split(masaSec.Tag & "~~~~", "~~")
            If masaID(0).ToString.Trim = "0" Then
                Using OtomatikMesaj
                    OtomatikMesaj.ekran_mesaji = "masasecilmedi"

                    OtomatikMesaj.ShowDialog()
                End Using
                Exit Sub
            Else

                ' Gecici_Kaydet returns "E" on failure. The method then exits, and the screen is
                ' left unchanged.
                If Gecici_Kaydet(masaID(0).ToString, masaID(1).ToString) = "E" Then
                    Using OtomatikMesaj
                        OtomatikMesaj.ekran_mesaji = "hataolustu"
                        OtomatikMesaj.ShowDialog()
                    End Using
                    Exit Sub
                End If

            End If
        End If
        ALICI.ID = genleDegiskenler._PESINSATISCARIKODU_
        ' Lets pending UI messages run before the screen is reset.
        Application.DoEvents()
        yeni_ekran()
    End Sub
    ''' <summary>
    ''' Rebuilds one satir for each stored string by calling Deger_ver with mode 1, the counterpart
    ''' of the mode-0 call that produced the string in bol_Click.
    ''' </summary>
    Public Sub bolunenleriAl()


        For Each b In genleDegiskenler.bolunenler
            Dim myStr As New satir
            myStr.Deger_ver(b.ToString, 1)
            urunlerPaneli.Controls.Add(myStr)


        Next
        ' The shared list is emptied so the next split starts fresh.
        genleDegiskenler.bolunenler.Clear()
        toplam_al()

    End Sub
    ''' <summary>
    ''' After the price dialog closes, every row re-reads its price through Fiyat_al and the totals
    ''' are recomputed.
    ''' </summary>
    Private Sub fiyatsec_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles fiyatsec.MouseDown
        Using frm As New fiyatSecimiFRM
            frm.ShowDialog()

            Dim fiyat As String
            fiyat = frm.fiyatid
            For Each mykontrol As Control In urunlerPaneli.Controls
                Dim str As New satir
                str = CType(mykontrol, satir)
                str.Fiyat_al()

            Next
            toplam_al()
        End Using
        adet.Focus()

    End Sub
    ''' <summary>
    ''' Enter looks up the key that adet_TextChanged stored in Tag. Text containing "*" is a
    ''' quantity entry and is not searched. Tag is cleared so the same key is not searched again.
    ''' </summary>
    Private Sub adet_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles adet.KeyDown
        If e.KeyCode = Keys.Enter Then
            If adet.Tag.ToString <> "" Then
                If InStr(adet.Text, "*") = 0 Then
                    Barkoddan_ara(adet.Tag, 0, "", True)
                    adet.Tag = ""
                End If
            End If
        End If



    End Sub
    Private Sub adet_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles adet.TextChanged

        ' Looks for the typed text among HS values and stores the matching key in Tag. Entries
        ' seen before a match reset Tag, and Exit While keeps the match.
        If HS.ContainsValue(adet.Text) Then
            Dim myHashEntry As Object
            Dim _Enumerator As IDictionaryEnumerator = HS.GetEnumerator()

            While _Enumerator.MoveNext()
                myHashEntry = _Enumerator.Current
                If myHashEntry.Value = adet.Text Then
                    adet.Tag = myHashEntry.key
                    Exit While
                Else
                    adet.Tag = ""
                End If


            End While

        Else
            ' "3*" style input sets the quantity button to the part before the asterisk. For
            ' example, "3*X" gives "3", and the box is cleared.
            If InStr(adet.Text, "*") > 0 Then
                Dim ADET_URUN As String() = Split(adet.Text, "*")
                adetbtn.Text = ADET_URUN(0).ToString.Trim()
                adet.Text = ""
            End If

        End If
    End Sub

    ''' <summary>
    ''' Builds a scanned barcode from key presses. For example, the keys 8, 6, 9 and Enter search
    ''' for "869". The arrow keys change the last product and append nothing. Any key not listed
    ''' resets the buffer.
    ''' </summary>
    Private Sub satisEkrani_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        adet.Focus()
        Dim altkod As String = ""

        Select Case e.KeyValue
            Case Keys.D0
                altkod = "0"
            Case Keys.D1
                altkod = "1"
            Case Keys.D2
                altkod = "2"
            Case Keys.D3
                altkod = "3"
            Case Keys.D4
                altkod = "4"
            Case Keys.D5
                altkod = "5"
            Case Keys.D6
                altkod = "6"
            Case Keys.D7
                altkod = "7"
            Case Keys.D8
                altkod = "8"
            Case Keys.D9
                altkod = "9"
            Case Keys.NumPad0
                altkod = "0"
            Case Keys.NumPad1
                altkod = "1"
            Case Keys.NumPad2
                altkod = "2"
            Case Keys.NumPad3
                altkod = "3"
            Case Keys.NumPad4
                altkod = "4"
            Case Keys.NumPad5
                altkod = "5"
            Case Keys.NumPad6
                altkod = "6"
            Case Keys.NumPad7
                altkod = "7"
            Case Keys.NumPad8
                altkod = "8"
            Case Keys.NumPad9
                altkod = "9"
            Case Keys.Up, Keys.Right
                sonurun("Artır")
            Case Keys.Down, Keys.Left
                sonurun("Azalt")

            Case Keys.Enter
                altkod = "E"
            Case Else
                altkod = "S"

        End Select

        ' F1 opens payment except on the waiter screen, and Escape runs the exit handler.
        Select Case e.KeyCode
            Case Keys.F1
                If genleDegiskenler.GARSONEKRANI = False Then
                    odemeYap_Click(odemeYap, e)

                End If
            Case Keys.Escape
                cikis_Click(cikis, e)

        End Select

        If altkod = "S" Then
            _okunan_barkod = ""
        ElseIf (altkod = "E") And (_okunan_barkod <> "") Then
            Barkoddan_ara(_okunan_barkod, 0, "", True)


            adetbtn.Text = ""
            _okunan_barkod = ""
        Else
            _okunan_barkod = _okunan_barkod & altkod
        End If

        ' 115 is the Keys.F4 value, so Alt+F4 is marked handled.
        If e.Alt = True And e.KeyValue = 115 Then
            e.Handled = True
        End If


    End Sub

    ''' <summary>
    ''' Cancels a single row. The header gets ID 0 but FISID carries the current _ID, and the old
    ''' header is not deleted. The note is fixed at "SI", the person count at "1", and the totals
    ''' are the whole receipt's. The screen and _iptal_sebebi are left unchanged.
    ''' </summary>
    Private Sub IPTAL_KaydetSatir(ByVal Masaid As Integer, ByVal MasaLokasyon_Id As Integer, ByVal str As satir)
        On Error Resume Next
        Dim veri As New DAL
        Dim ARR As New ArrayList
        Dim BODY As New Hashtable
        Dim HEADER As New Hashtable
        Dim HEADER_OLD As New Hashtable
        Dim cariID, saticiID As String
        cariID = CType(musteri_Sec.Tag, String)
        saticiID = CType(saticiSec.Tag, String)
        If cariID = "" Then cariID = CType(genleDegiskenler._PESINSATISCARIKODU_, String)
        If saticiID = "" Then saticiID = CType(genleDegiskenler.personel_ID, String)
        HEADER.Add("ID", 0)
        HEADER.Add("TABLO", "IPTALBASLIK")
        HEADER.Add("FISID", _ID)
        HEADER.Add("LOKASYONID", genleDegiskenler.LOKASYONID)
        HEADER.Add("MASAID", Masaid)
        HEADER.Add("MASALOKASYONID", MasaLokasyon_Id)
        HEADER.Add("CARIID", cariID)
        HEADER.Add("TARIH", _Tarih)
        HEADER.Add("INDIRIMTUTAR", D_urunler_iskonto_toplam)
        HEADER.Add("PERSONELID", saticiID)
        HEADER.Add("NOTU", "SI")
        HEADER.Add("ODENEN", D_urunler_odenen_toplam)
        HEADER.Add("TUTAR", D_urunler_toplam - D_urunler_iskonto_toplam)
        HEADER.Add("KASANO", genleDegiskenler.KASANO)
        HEADER.Add("KISI", "1")

        HEADER.Add("IS", "KAYIT")
        HEADER.Add("IPTALSEBEBI", _iptal_sebebi)
        ARR.Add(HEADER)
        ' SATIRLARI EKLIYOR

        ARR.Add(str.hasTableVer("IPTALFISDETAY"))

        veri.row_Save_TRANS(ARR)

        If veri.E = "E" Then
            Using OtomatikMesaj
                OtomatikMesaj.ekran_mesaji = "kayityapilamadi"
                OtomatikMesaj.ShowDialog()
            End Using
            Exit Sub
        End If

        If Err.Number <> 0 Then
            Dim LOGYAZ As New Errorr
            LOGYAZ.WriteLog(Me.Name & "_IPTAL_Satir_kaydet" & Err.Description, "")
        End If
        Err.Clear()
    End Sub

    ''' <summary>
    ''' A numeric value typed into the quantity button becomes the person count saved as KISI, and
    ''' the quantity button is cleared.
    ''' </summary>
    Private Sub Kisi_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles KisiBTN.MouseDown
        If IsNumeric(adetbtn.Text) Then

            KisiBTN.Text = adetbtn.Text
            adetbtn.Text = ""
        End If
        adet.Focus()
    End Sub

    ''' <summary>
    ''' A numeric value sets the chair number. Anything else clears it.
    ''' </summary>
    Private Sub hangiSandalye_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles hangiSandalyeBTN.MouseDown
        If IsNumeric(adetbtn.Text) Then


            hangiSandalyeBTN.Text = adetbtn.Text
            adetbtn.Text = ""

        Else
            hangiSandalyeBTN.Text = ""
        End If
        adet.Focus()
    End Sub

    ''' <summary>
    ''' While the button shows text, its image sits in the top-left corner. When the text is empty,
    ''' the image is centred.
    ''' </summary>
    Private Sub Kisi_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KisiBTN.TextChanged
        If KisiBTN.Text.Trim <> "" Then
            KisiBTN.ImageAlign = ContentAlignment.TopLeft

        Else
            KisiBTN.ImageAlign = ContentAlignment.MiddleCenter
        End If
    End Sub

    Private Sub hangiSandalye_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles hangiSandalyeBTN.TextChanged
        If hangiSandalyeBTN.Text.Trim <> "" Then
            hangiSandalyeBTN.ImageAlign = ContentAlignment.TopLeft

        Else
            hangiSandalyeBTN.ImageAlign = ContentAlignment.MiddleCenter
        End If
    End Sub


    ''' <summary>
    ''' Takes the chair of the first selected row, clears the selection, and then selects every row
    ''' with that chair. If no row is selected, _sandalye stays 0 and the chair-0 rows are selected.
    ''' </summary>
    Private Sub grupsec_MouseDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles grupsec.MouseDown
        Dim _sandalye As Integer
        For Each mykontrol As Control In urunlerPaneli.Controls

            Dim str As satir
            str = TryCast(mykontrol, satir)
            If str.secim Then

                _sandalye = str.SANDALYE
                secimiKaldir()
                Exit For
            End If
        Next
        For Each mykontrol As Control In urunlerPaneli.Controls

            Dim str As satir
            str = TryCast(mykontrol, satir)
            If str.SANDALYE = _sandalye Then
                str.secim = True
                str.sec_ture()
            End If

        Next

    End Sub

    ''' <summary>
    ''' Fills HS with stock barcodes on the worker thread. adet_TextChanged reads that table.
    ''' </summary>
    Private Sub WF_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles WF.DoWork
        Dim veri As New DAL
        veri.STOKBARKODLARI(HS)
    End Sub


    ''' <summary>
    ''' Raised after DoWork finishes, and attaches the loaded barcodes to the adet box for
    ''' autocomplete.
    ''' </summary>
    Private Sub WF_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles WF.RunWorkerCompleted
        Dim veri As New DAL
        veri.auto_Complate_text_hazirHastable_stok_barkod(adet)
    End Sub

End Class
