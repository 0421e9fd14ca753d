' Shows the open day's collections and payments for this register, split by payment type, and
' produces Z and X report text that is then printed. Rapor fills three grids (receipt collections,
' account collections, account payments) by pivoting CARIHESAP rows on payment-type names, and
' turns row 0 of each grid into a totals row. RaporVer calls Rapor for one Z number and then
' appends lines to a report file through dosya, reading the section totals straight from those
' row-0 cells, so Rapor must always run first. The Z buttons first create a ZNO row and stamp the
' open rows with it, then render, print and reload the open day. Clicking a closed Z in the list
' re-renders it and leaves its number and note in control Tags for the X reprint buttons.
Imports System.IO
Public Class gunlukSatis


    ''' <summary>
    ''' Rapor(0) loads the still-open rows, which carry ZNO 0, before the closed-Z list is filled.
    ''' rtb.Tag starts as an empty string so the X print handlers have a note to pass even before a
    ''' Z row has been clicked. Because of On Error Resume Next, a failing step is skipped and
    ''' loading goes on; only the error still held in Err at the end is logged.
    ''' </summary>
    Private Sub gunlukSatis_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        Dim dmr As New Language
        Application.DoEvents()
        Rapor(0)
        Application.DoEvents()
        z_listesi()
        dmr.dilSecimi(Me)
        rtb.Tag = ""
        If Err.Number <> 0 Then
            Dim hata As New Errorr : hata.WriteLog(Me.Name & "_rapor" & Err.Description, "")
        End If
        Err.Clear()


    End Sub
    ''' <summary>
    ''' Lists every closed Z for the grid. zler_Click reads the Z number from column 0 and the note
    ''' from column 4 by index, so the column order of this SELECT must stay as it is.
    ''' </summary>
    Private Sub z_listesi()
        On Error Resume Next
        Dim Da As New DAL
        Dim sorgu As String
        sorgu = "SELECT ID AS [ZNO], KASANO, TARIH, KULLANICI, NOTU FROM ZNO"
        Da.data_Grid_doldur(sorgu, "ZNO", zler, False)
        zler.ReadOnly = True
        genleDegiskenler.grd_boy_ayarla(zler)
        Err.Clear()
    End Sub
    ''' <summary>
    ''' Fills grd, agrd and ogrd for one Z number (0 means the open day) on this register. The pivot
    ''' columns come from the payment-type names, with IDs 1, 9 and 10 excluded. The later loops use
    ''' fixed cell indices, so they assume the fixed columns stay in place and that at most eight
    ''' payment-type columns follow them. If no names come back, the method exits and all three
    ''' grids keep their old contents.
    ''' </summary>
    Sub Rapor(ByVal Zno As Integer)
        On Error Resume Next
        Dim Da As New DAL
        Dim sorgu, pivotsorgu, pivotsutunlar, strPersonelNakit As String, i, j, k, l, m, n, o, p, ii, oo As Integer, toplam As Double
        pivotsutunlar = Da.PivotDegerver("Select AD From ODEMETIPLARI WHERE  (ODEMETIPLARI.ID<>1 AND ODEMETIPLARI.ID<>9 AND ODEMETIPLARI.ID<>10)")
        If pivotsutunlar = "" Then Exit Sub
        ''''''' fişlerden tahsilatlar
        pivotsorgu = "SELECT CARIHESAP.FISID AS [Fiş No],CARI.ADI AS [Cari Adı], BASLIK.NOTU AS[notx], BASLIK.TUTAR AS [Fiş Tutarı], ODEMETIPLARI.AD, CARIHESAP.ALACAK AS [Tahsilat Tutarı] FROM CARIHESAP INNER JOIN ODEMETIPLARI ON CARIHESAP.ODEMETIPI = ODEMETIPLARI.ID LEFT OUTER JOIN BASLIK ON CARIHESAP.FISID = BASLIK.ID LEFT OUTER JOIN CARI ON CARIHESAP.CARIID = CARI.ID WHERE (CARIHESAP.ODEMETIPI <> 10)  AND (CARIHESAP.FISID <> 0) AND (CARIHESAP.ALACAK > 0) AND (CARIHESAP.ZNO = " & Zno & ") AND (CARIHESAP.KASANO = " & KASANO & ")"

        ' The PIVOT turns each payment-type name (AD) into its own column holding the summed
        ' collection amount. grd therefore has Fiş No, Cari Adı, notx and Fiş Tutarı at indices
        ' 0–3, with the payment-type columns from index 4 on.
        sorgu = "SELECT * FROM (" & pivotsorgu & ") AS YeniTablo Pivot(Sum ([Tahsilat Tutarı]) FOR AD IN(" & pivotsutunlar & ")) AS PivotTablosu"
        Da.data_Grid_doldur(sorgu, "PivotT", grd, True)
        grd.ReadOnly = True
        genleDegiskenler.grd_boy_ayarla(grd)
        ' Row 0 is used as the totals row. It gets the highlighted style and the labels, and its
        ' numeric cells are overwritten below.
        grd.Rows(0).DefaultCellStyle.BackColor = Color.Red
        grd.Rows(0).DefaultCellStyle.ForeColor = Color.White
        grd.Rows(0).DefaultCellStyle.Font = New Drawing.Font("Arial", 10, FontStyle.Bold)
        grd.Rows(0).Cells(1).Value = dil_Sec.MsgBox_Mesaj(Me, "toplam")
        grd.Rows(0).Cells(2).Value = dil_Sec.MsgBox_Mesaj(Me, "hareketler")

        ' Zeroes cells 3–11 of the totals row so the summing loop below starts from 0 and not from
        ' whatever row 0 held before.
        For j = 3 To 11
            grd.Rows(0).Cells(j).Value = 0
            grd.Columns(j).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Next
        ' Adds every row from index 1 into row 0 and skips DBNull cells. For example, Fiş Tutarı
        ' values of 12.5 in row 1 and 7.5 in row 2 give 20 in row 0. The loop must start at 1 so
        ' that row 0 is not added into itself.
        For j = 1 To grd.Rows.Count - 1
            For k = 3 To 11
                If Not IsDBNull(grd.Rows(j).Cells(k).Value) Then
                    grd.Rows(0).Cells(k).Value += grd.Rows(j).Cells(k).Value
                End If

            Next
        Next
        ' Rounding runs only after the totals are summed, so the totals come from unrounded
        ' amounts. Each cell, row 0 included, is then passed through _yuvarla.
        For k = 3 To 11
            For j = 0 To grd.Rows.Count - 1
                If Not IsDBNull(grd.Rows(j).Cells(k).Value) Then
                    grd.Rows(j).Cells(k).Value = CDbl(_yuvarla(grd.Rows(j).Cells(k).Value))
                End If

            Next

        Next
        ''''cari tahsilatlar
        pivotsorgu = "SELECT CARI.ADI AS [Cari Adı], CARIHESAP.NOTU AS [notx], BASLIK.TUTAR AS [ ], ODEMETIPLARI.AD, CARIHESAP.ALACAK AS [TahsilatTutari] FROM CARIHESAP INNER JOIN ODEMETIPLARI ON CARIHESAP.ODEMETIPI = ODEMETIPLARI.ID LEFT OUTER JOIN BASLIK ON CARIHESAP.FISID = BASLIK.ID LEFT OUTER JOIN CARI ON CARIHESAP.CARIID = CARI.ID WHERE (CARIHESAP.FISID = 0) AND (CARIHESAP.ALACAK > 0) AND (CARIHESAP.ZNO = " & Zno & ") AND (CARIHESAP.KASANO = " & KASANO & ")"
        sorgu = "SELECT * FROM (" & pivotsorgu & ") AS YeniTablo Pivot(Sum ([TahsilatTutari]) FOR AD IN(" & pivotsutunlar & ")) AS PivotTablosu"
        Da.data_Grid_doldur(sorgu, "PivotT", agrd, True)
        ' The first payment-type column is relabelled "Nakit". RaporVer prints this column's value
        ' on each collection detail line.
        agrd.Columns(3).HeaderText = "Nakit"
        agrd.ReadOnly = True
        genleDegiskenler.grd_boy_ayarla(agrd)
        agrd.Rows(0).DefaultCellStyle.BackColor = Color.Red
        agrd.Rows(0).DefaultCellStyle.ForeColor = Color.White
        agrd.Rows(0).DefaultCellStyle.Font = New Drawing.Font("Arial", 10, FontStyle.Bold)
        agrd.Rows(0).Cells(0).Value = dil_Sec.MsgBox_Mesaj(Me, "toplam")
        agrd.Rows(0).Cells(1).Value = dil_Sec.MsgBox_Mesaj(Me, "tahsilatlar")

        ' The totals row is built the same way as in grd, with every index shifted down by one
        ' because agrd has no Fiş No column.
        For j = 2 To 10
            agrd.Rows(0).Cells(j).Value = 0
            agrd.Columns(j).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Next
        toplam = 0
        For j = 1 To agrd.Rows.Count - 1
            For k = 2 To 10
                If Not IsDBNull(agrd.Rows(j).Cells(k).Value) Then
                    agrd.Rows(0).Cells(k).Value += agrd.Rows(j).Cells(k).Value
                End If

            Next
        Next
        For k = 2 To 10
            For j = 0 To agrd.Rows.Count - 1
                If Not IsDBNull(agrd.Rows(j).Cells(k).Value) Then

                    agrd.Rows(j).Cells(k).Value = _yuvarla(agrd.Rows(j).Cells(k).Value)
                End If

            Next

        Next
        ' Column 2 is overwritten with each row's sum across payment-type columns 3–10, skipping
        ' DBNull cells. For example, 100 in column 3 and 50 in column 5 give 150. On row 0 this
        ' gives the grand total, which RaporVer prints as the total collection. The block runs
        ' only when the grid has data rows after the totals row.
        If agrd.RowCount > 1 Then
            For i = 0 To agrd.RowCount - 1
                agrd.Rows(i).Cells(2).Value = 0
                For j = 3 To 10
                    If Not IsDBNull(agrd.Rows(i).Cells(j).Value) Then
                        agrd.Rows(i).Cells(2).Value = _yuvarla(agrd.Rows(i).Cells(2).Value + agrd.Rows(i).Cells(j).Value)
                    End If
                Next
            Next
        End If
        ''''''''cari ödemeler
        pivotsorgu = "SELECT CARI.ADI AS [Cari Adı], CARIHESAP.NOTU  AS[notx], BASLIK.TUTAR AS [ ], ODEMETIPLARI.AD, CARIHESAP.BORC AS [OdemeTutari] FROM CARIHESAP INNER JOIN ODEMETIPLARI ON CARIHESAP.ODEMETIPI = ODEMETIPLARI.ID LEFT OUTER JOIN BASLIK ON CARIHESAP.FISID = BASLIK.ID LEFT OUTER JOIN CARI ON CARIHESAP.CARIID = CARI.ID WHERE (CARIHESAP.FISID = 0) AND (CARIHESAP.BORC > 0) AND (CARIHESAP.ZNO = " & Zno & ") AND (CARIHESAP.KASANO = " & KASANO & ")"
        sorgu = "SELECT * FROM (" & pivotsorgu & ") AS YeniTablo Pivot(Sum ([OdemeTutari]) FOR AD IN(" & pivotsutunlar & ")) AS PivotTablosu"

        Da.data_Grid_doldur(sorgu, "PivotT", ogrd, True)
        ' As in agrd, the first pivot column is relabelled, and column 2 is later rebuilt as each
        ' row's sum, which RaporVer prints as the total payment.
        ogrd.Columns(3).HeaderText = "Nakit"
        ogrd.ReadOnly = True
        genleDegiskenler.grd_boy_ayarla(ogrd)
        ogrd.Rows(0).DefaultCellStyle.BackColor = Color.Red
        ogrd.Rows(0).DefaultCellStyle.ForeColor = Color.White
        ogrd.Rows(0).DefaultCellStyle.Font = New Drawing.Font("Arial", 10, FontStyle.Bold)
        ogrd.Rows(0).Cells(0).Value = dil_Sec.MsgBox_Mesaj(Me, "toplam")
        ogrd.Rows(0).Cells(1).Value = dil_Sec.MsgBox_Mesaj(Me, "odemeler")

        For j = 2 To 10
            ogrd.Rows(0).Cells(j).Value = 0
            ogrd.Columns(j).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Next
        toplam = 0
        For j = 1 To ogrd.Rows.Count - 1
            For k = 2 To 10
                If Not IsDBNull(ogrd.Rows(j).Cells(k).Value) Then
                    ogrd.Rows(0).Cells(k).Value += ogrd.Rows(j).Cells(k).Value
                End If

            Next
        Next

        For k = 2 To 10
            For j = 0 To ogrd.Rows.Count - 1
                If Not IsDBNull(ogrd.Rows(j).Cells(k).Value) Then
                    ogrd.Rows(j).Cells(k).Value = _yuvarla(ogrd.Rows(j).Cells(k).Value)
                End If

            Next

        Next
        If ogrd.RowCount > 1 Then
            For i = 0 To ogrd.RowCount - 1
                ogrd.Rows(i).Cells(2).Value = 0
                For j = 3 To 10
                    If Not IsDBNull(ogrd.Rows(i).Cells(j).Value) Then
                        ogrd.Rows(i).Cells(2).Value = _yuvarla(ogrd.Rows(i).Cells(2).Value + ogrd.Rows(i).Cells(j).Value)
                    End If
                Next
            Next
        End If
        ' This balance filters only on register and payment type and not on the Z number, so it
        ' sums ALACAK − BORC over all Z periods of this register.
        sorgu = "SELECT SUM(ALACAK - BORC) AS BAKIYE FROM CARIHESAP WHERE  (KASANO = " & KASANO & ") AND (ODEMETIPI = 2)"


        strPersonelNakit = _yuvarla(Da.Degerver(sorgu))
        ' The label is cut to 12 characters and the amount is padded to 10, which gives a
        ' fixed-width line. RaporVer prints this label text as one of the report's last lines.
        kasadakipara.Text = Mid(dil_Sec.MsgBox_Mesaj(Me, "kasamevcudu"), 1, 12) & strPersonelNakit.ToString.PadLeft(10, " ")

        If Err.Number <> 0 Then
            Dim hata As New Errorr : hata.WriteLog(Me.Name & "_Rapor" & Err.Description, "")
        End If
        Err.Clear()
    End Sub

    ''' <summary>
    ''' Closes the day without the per-product sales section. It asks for a note, inserts a ZNO row
    ''' with ID "0", the current time, the user's name and the register, and takes the new number
    ''' from Da.E. The value "E" stops the handler before any row is stamped.
    ''' </summary>
    Private Sub zuazdirurunsuz_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles zyazdirurunsuz.Click
        On Error Resume Next
        Dim dosya As New dosya
        Dim Da As New DAL, sorgu As String
        Dim ht As New Hashtable
        Dim strZno As String
        Dim strNot = InputBox(dil_Sec.MsgBox_Mesaj(Me, "zraporuNotSor"), , , 100, 100)
        ht.Clear()
        ht.Add("ID", "0")
        ht.Add("TARIH", Date.Now)
        ht.Add("KULLANICI", Da.Degerver("SELECT ADI FROM CARI WHERE ID =" & personel_ID))
        ht.Add("NOTU", strNot)
        ht.Add("KASANO", KASANO)
        Da.row_Save("ZNO", ht, DAL.Tur.Kaydet)
        If Da.E <> "E" Then
            strZno = Da.E
        Else
            Exit Sub
        End If
        ' Open account rows carry ZNO 0. Stamping them with the new number closes them out of the
        ' open day, so this must run before RaporVer, which selects by ZNO. Open cancellation
        ' headers are stamped too.
        sorgu = "UPDATE IPTALBASLIK SET ZNO =" & strZno & "  WHERE (KASANO=" & KASANO & ") AND (ZNO = 0)"
        Da.kaydet_Satir(sorgu)
        sorgu = "UPDATE CARIHESAP SET ZNO =" & strZno & "  WHERE (KASANO=" & KASANO & ") AND (ZNO = 0)"
        If Da.kaydet_Satir(sorgu) Then
            RaporVer(strZno, strNot, yazdirmaSekli.urunsuz, "zraporu")
            dosya.yaz_zRaporu()
            ' Reloading with ZNO 0 after printing shows the new open day, which is empty right
            ' after stamping.
            Rapor(0)
        End If
        If Err.Number <> 0 Then
            Dim hata As New Errorr : hata.WriteLog(Me.Name & "_zuazsurunsuz" & Err.Description, "")
        End If
        Err.Clear()
    End Sub

    ''' <summary>
    ''' Same sequence as the handler above, but the report is rendered with the per-product sales
    ''' section.
    ''' </summary>
    Private Sub zyazdir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles zyazdir.Click
        On Error Resume Next
        Dim dosya As New dosya
        Dim Da As New DAL, sorgu As String
        Dim ht As New Hashtable
        Dim strZno As String
        Dim strNot = InputBox(dil_Sec.MsgBox_Mesaj(Me, "zraporuNotSor"), , , 100, 100)
        ht.Clear()
        ht.Add("ID", "0")
        ht.Add("TARIH", Date.Now)
        ht.Add("KULLANICI", Da.Degerver("SELECT ADI FROM CARI WHERE ID =" & personel_ID))
        ht.Add("NOTU", strNot)
        ht.Add("KASANO", KASANO)
        Da.row_Save("ZNO", ht, DAL.Tur.Kaydet)
        If Da.E <> "E" Then
            strZno = Da.E
        Else
            Exit Sub
        End If
        sorgu = "UPDATE IPTALBASLIK SET ZNO =" & strZno & "  WHERE (KASANO=" & KASANO & ") AND (ZNO = 0)"
        Da.kaydet_Satir(sorgu)
        sorgu = "UPDATE CARIHESAP SET ZNO =" & strZno & "  WHERE (KASANO=" & KASANO & ") AND (ZNO = 0)"
        If Da.kaydet_Satir(sorgu) Then
            RaporVer(strZno, strNot, yazdirmaSekli.urunlu, "zraporu")
            dosya.yaz_zRaporu()

            Rapor(0)
        End If

        If Err.Number <> 0 Then
            Dim hata As New Errorr : hata.WriteLog(Me.Name & "_zyazdir" & Err.Description, "")
        End If
        Err.Clear()
    End Sub
    ''' <summary>
    ''' Builds the report for one Z number as appended lines of the form (size, style, text). Most
    ''' lines are 39 characters wide, matching the dash separators, for example name 20 + quantity 8
    ''' + amount 11. nasil decides only whether the per-product section appears, and rapor_adi
    ''' selects the title. At the end the file is read back into rtb.
    ''' </summary>
    Sub RaporVer(ByVal ZNO As Integer, ByVal znotu As String, ByVal nasil As yazdirmaSekli, ByVal rapor_adi As String)
        On Error Resume Next

        Dim dosya As New dosya, Da As New DAL, dt As New DataTable
        Dim urunadi, adet, aciklama, strZno As String
        urunadi = ""
        adet = ""
        aciklama = ""

        Dim grupbasligi = dil_Sec.MsgBox_Mesaj(Me, "stokgrup")
        Dim urunadi_basligi = dil_Sec.MsgBox_Mesaj(Me, "stokadi")
        Dim adet_basligi = dil_Sec.MsgBox_Mesaj(Me, "miktar")
        Dim tutar_basligi = dil_Sec.MsgBox_Mesaj(Me, "tutar")
        Dim paketadi As String = ""
        Dim notsorgusu As String = ""

        ' The earlier adisyon file is deleted before any line is appended.
        System.IO.File.Delete(IO.Path.GetFullPath("C:\Yaz\adisyon"))
        ' This must run before the payment-type sections below, because they read their totals
        ' from row 0 of grd, agrd and ogrd as refilled here for this Z.
        Rapor(ZNO)

        dosya.Ekle_zRaporu(20, "B", "CYDAZO POS")
        dosya.Ekle_zRaporu(8, "B", " ")
        dosya.Ekle_zRaporu(10, "B", _AD_)
        dosya.Ekle_zRaporu(10, "B", dil_Sec.MsgBox_Mesaj(Me, rapor_adi))
        dosya.Ekle_zRaporu(8, "B", "---------------------------------------")
        dosya.Ekle_zRaporu(10, "B", dil_Sec.MsgBox_Mesaj(Me, "no") & " :" & ZNO)
        ' The first and last transaction times are the MIN and MAX of TARIH over this Z's account
        ' rows.
        dosya.Ekle_zRaporu(10, "B", dil_Sec.MsgBox_Mesaj(Me, "ilktarih") & " : " & Da.Degerver("SELECT  MIN(TARIH) AS MM FROM CARIHESAP WHERE (ZNO = " & ZNO & ") AND (KASANO=" & KASANO & ")"))
        dosya.Ekle_zRaporu(10, "B", dil_Sec.MsgBox_Mesaj(Me, "sontarih") & " : " & Da.Degerver("SELECT  MAX(TARIH) AS MM FROM CARIHESAP WHERE (ZNO = " & ZNO & ") AND (KASANO=" & KASANO & ")"))
        dosya.Ekle_zRaporu(10, "B", dil_Sec.MsgBox_Mesaj(Me, "kullanici") & " : " & Da.Degerver("SELECT ADI FROM CARI WHERE ID =" & personel_ID))
        dosya.Ekle_zRaporu(8, "B", "---------------------------------------")
        If yazdirmaSekli.urunlu = nasil Then
            dosya.Ekle_zRaporu(8, "B", " ")
            dosya.Ekle_zRaporu(8, "B", dil_Sec.MsgBox_Mesaj(Me, "urunleregoresatislar"))
            dosya.Ekle_zRaporu(8, "B", Mid(urunadi_basligi, 1, 20).PadRight(20, " ") & Mid(adet_basligi, 1, 8).PadLeft(8, " ") & Mid(tutar_basligi, 1, 11).PadLeft(11, " "))
            dosya.Ekle_zRaporu(8, "B", "---------------------------------------")
            ' Sales with DURUM 0 for receipts belonging to this Z are summed per product name. The
            ' amount includes EKFIYATTOPLAMI.
            notsorgusu = "SELECT STOK.ADI, SUM(FISDETAY.MIKTAR) AS ADET, SUM(FISDETAY.TUTAR+FISDETAY.EKFIYATTOPLAMI) AS TUTAR FROM FISDETAY LEFT OUTER JOIN STOK ON FISDETAY.STOKID = STOK.ID WHERE (FISDETAY.DURUM = 0) AND (FISDETAY.FISID IN (SELECT FISID FROM CARIHESAP WHERE (ZNO =" & ZNO & ") AND (KASANO=" & KASANO & "))) GROUP BY STOK.ADI"
            dt = Da.data_table(notsorgusu, "Tablo")
            Dim toplam As Double = 0
            For s = 0 To dt.Rows.Count - 1
                urunadi = dt.Rows(s)("ADI") & ""
                adet = dt.Rows(s)("ADET") & ""
                aciklama = _yuvarla(_yuvarla(dt.Rows(s)("TUTAR")))
                dosya.Ekle_zRaporu(8, "B", Mid(urunadi, 1, 20).PadRight(20, " ") & Mid(adet, 1, 8).PadLeft(8, " ") & Mid(aciklama, 1, 11).PadLeft(11, " "))
                ' The running total adds the rounded amounts as printed, so it matches the lines
                ' above it. It is printed only when positive.
                toplam += CDbl(aciklama)
            Next
            dosya.Ekle_zRaporu(8, "B", "---------------------------------------")
            If toplam > 0 Then dosya.Ekle_zRaporu(12, "B", _yuvarla(toplam).ToString.PadLeft(26, " "))
        End If
        'DURUM 1 İKRAM
        notsorgusu = "SELECT STOK.ADI, SUM(FISDETAY.MIKTAR) AS ADET, SUM(FISDETAY.ASILFIYAT * FISDETAY.MIKTAR) AS TUTAR FROM FISDETAY LEFT OUTER JOIN STOK ON FISDETAY.STOKID = STOK.ID WHERE (FISDETAY.DURUM = 1) AND (FISDETAY.FISID IN (SELECT FISID FROM CARIHESAP WHERE (ZNO =" & ZNO & ") AND (KASANO=" & KASANO & "))) GROUP BY STOK.ADI"
        dt = Da.data_table(notsorgusu, "Tablo")
        Dim toplamik As Double = 0
        If dt.Rows.Count > 0 Then
            dosya.Ekle_zRaporu(8, "B", " ")
            dosya.Ekle_zRaporu(8, "B", dil_Sec.MsgBox_Mesaj(Me, "ikramdedilenurunler"))
            dosya.Ekle_zRaporu(8, "B", Mid(urunadi_basligi, 1, 20).PadRight(20, " ") & Mid(adet_basligi, 1, 8).PadLeft(8, " ") & Mid(tutar_basligi, 1, 11).PadLeft(11, " "))
            dosya.Ekle_zRaporu(8, "B", "---------------------------------------")
            For s = 0 To dt.Rows.Count - 1
                urunadi = dt.Rows(s)("ADI") & ""
                adet = dt.Rows(s)("ADET") & ""
                aciklama = _yuvarla(_yuvarla(dt.Rows(s)("TUTAR")))
                dosya.Ekle_zRaporu(8, "B", Mid(urunadi, 1, 20).PadRight(20, " ") & Mid(adet, 1, 8).PadLeft(8, " ") & Mid(aciklama, 1, 11).PadLeft(11, " "))
                toplamik += CDbl(aciklama)
            Next
            dosya.Ekle_zRaporu(8, "B", "---------------------------------------")
            If toplamik > 0 Then dosya.Ekle_zRaporu(12, "B", _yuvarla(toplamik).ToString.PadLeft(26, " "))
        End If
        'Durum 2 iade
        notsorgusu = "SELECT STOK.ADI, SUM(FISDETAY.MIKTAR) AS ADET, SUM(FISDETAY.ASILFIYAT * FISDETAY.MIKTAR) AS TUTAR FROM FISDETAY LEFT OUTER JOIN STOK ON FISDETAY.STOKID = STOK.ID WHERE (FISDETAY.DURUM = 2) AND (FISDETAY.FISID IN (SELECT FISID FROM CARIHESAP WHERE (ZNO =" & ZNO & ") AND (KASANO=" & KASANO & "))) GROUP BY STOK.ADI"
        dt = Da.data_table(notsorgusu, "Tablo")
        Dim toplamiade As Double = 0
        If dt.Rows.Count > 0 Then
            dosya.Ekle_zRaporu(8, "B", " ")
            dosya.Ekle_zRaporu(8, "B", dil_Sec.MsgBox_Mesaj(Me, "iadealinanurunler"))
            dosya.Ekle_zRaporu(8, "B", Mid(urunadi_basligi, 1, 20).PadRight(20, " ") & Mid(adet_basligi, 1, 8).PadLeft(8, " ") & Mid(tutar_basligi, 1, 11).PadLeft(11, " "))
            dosya.Ekle_zRaporu(8, "B", "---------------------------------------")
            For s = 0 To dt.Rows.Count - 1
                urunadi = dt.Rows(s)("ADI") & ""
                adet = dt.Rows(s)("ADET") & ""
                aciklama = _yuvarla(_yuvarla(dt.Rows(s)("TUTAR")))
                dosya.Ekle_zRaporu(8, "B", Mid(urunadi, 1, 20).PadRight(20, " ") & Mid(adet, 1, 8).PadLeft(8, " ") & Mid(aciklama, 1, 11).PadLeft(11, " "))
                toplamiade += CDbl(aciklama)
            Next
            dosya.Ekle_zRaporu(8, "B", "---------------------------------------")
            ' This test uses <> 0 rather than > 0, so a negative return total is still printed.
            If toplamiade <> 0 Then dosya.Ekle_zRaporu(12, "B", _yuvarla(toplamiade).ToString.PadLeft(26, " "))

        End If
        'Durum 3 iptal
        notsorgusu = "SELECT IPTALFISDETAY.ADI, SUM(IPTALFISDETAY.MIKTAR) AS ADET, SUM(IPTALFISDETAY.TUTAR + IPTALFISDETAY.EKFIYATTOPLAMI) AS TUTAR ,IPTALBASLIK.IPTALSEBEBI FROM IPTALBASLIK INNER JOIN IPTALFISDETAY ON IPTALBASLIK.ID = IPTALFISDETAY.FISID WHERE (IPTALBASLIK.ZNO =" & ZNO & ") AND (IPTALBASLIK.KASANO=" & KASANO & ") GROUP BY IPTALFISDETAY.ADI,IPTALBASLIK.IPTALSEBEBI,IPTALBASLIK.ID ORDER BY IPTALBASLIK.ID"
        dt = Da.data_table(notsorgusu, "Tablo")
        Dim toplamiptal As Double = 0
        If dt.Rows.Count > 0 Then
            dosya.Ekle_zRaporu(8, "B", " ")
            dosya.Ekle_zRaporu(8, "B", dil_Sec.MsgBox_Mesaj(Me, "iptaledilenurunler"))
            dosya.Ekle_zRaporu(8, "B", Mid(urunadi_basligi, 1, 20).PadRight(20, " ") & Mid(adet_basligi, 1, 8).PadLeft(8, " ") & Mid(tutar_basligi, 1, 11).PadLeft(11, " "))
            dosya.Ekle_zRaporu(8, "B", "---------------------------------------")
            For s = 0 To dt.Rows.Count - 1
                urunadi = dt.Rows(s)("ADI") & ""
                adet = dt.Rows(s)("ADET") & ""
                aciklama = _yuvarla(_yuvarla(dt.Rows(s)("TUTAR")))
                notsorgusu = dt.Rows(s)("IPTALSEBEBI") & ""
                dosya.Ekle_zRaporu(8, "B", Mid(urunadi, 1, 20).PadRight(20, " ") & Mid(adet, 1, 8).PadLeft(8, " ") & Mid(aciklama, 1, 11).PadLeft(11, " "))
                If notsorgusu <> "" Then dosya.Ekle_zRaporu(7, "N", "     " & notsorgusu)

                toplamiptal += CDbl(aciklama)
            Next
            dosya.Ekle_zRaporu(8, "B", "---------------------------------------")
            If toplamiptal > 0 Then dosya.Ekle_zRaporu(12, "B", _yuvarla(toplamiptal).ToString.PadLeft(26, " "))
        End If
        ' YUZDE is a group's sales × 100 divided by the sum of BORC on this Z's rows with
        ' ODEMETIPI 1. For example, 250 out of 1000 gives 25, printed as "%25" in a 6-character
        ' slot that leaves 14 characters for the group name.
        notsorgusu = "SELECT STOKGRUP.ADI, SUM(FISDETAY.MIKTAR) AS ADET, SUM(FISDETAY.TUTAR + FISDETAY.EKFIYATTOPLAMI) AS TUTAR, SUM(FISDETAY.TUTAR + FISDETAY.EKFIYATTOPLAMI) * 100 /(SELECT SUM(BORC) AS TOPLAM FROM CARIHESAP  WHERE (ODEMETIPI = 1) AND (ZNO = " & ZNO & ") AND (KASANO = " & KASANO & ") AND (BORC > 0)) AS YUZDE FROM STOKGRUP INNER JOIN STOK ON STOKGRUP.ID = STOK.STOKGRUPID RIGHT OUTER JOIN FISDETAY ON STOK.ID = FISDETAY.STOKID WHERE (FISDETAY.DURUM = 0) AND (FISDETAY.FISID IN (SELECT FISID FROM CARIHESAP AS CARIHESAP_1 WHERE (ZNO = " & ZNO & ") AND (KASANO = " & KASANO & "))) GROUP BY STOKGRUP.ADI"
        dt = Da.data_table(notsorgusu, "Tablo")
        dosya.Ekle_zRaporu(8, "B", " ")
        dosya.Ekle_zRaporu(8, "B", dil_Sec.MsgBox_Mesaj(Me, "urungruplarinagoresatislar"))
        dosya.Ekle_zRaporu(8, "B", Mid(grupbasligi, 1, 20).PadRight(20, " ") & Mid(adet_basligi, 1, 8).PadLeft(8, " ") & Mid(tutar_basligi, 1, 11).PadLeft(11, " "))
        dosya.Ekle_zRaporu(8, "B", "---------------------------------------")
        For s = 0 To dt.Rows.Count - 1
            urunadi = dt.Rows(s)("ADI") & ""
            adet = dt.Rows(s)("ADET") & ""
            aciklama = _yuvarla(_yuvarla(dt.Rows(s)("TUTAR")))
            notsorgusu = "%" & _yuvarla(_yuvarla(dt.Rows(s)("YUZDE")))
            dosya.Ekle_zRaporu(8, "B", Mid(notsorgusu, 1, 6).PadRight(6, " ") & Mid(urunadi, 1, 14).PadRight(14, " ") & Mid(adet, 1, 8).PadLeft(8, " ") & Mid(aciklama, 1, 11).PadLeft(11, " "))
        Next
        dosya.Ekle_zRaporu(8, "B", "---------------------------------------")
        dosya.Ekle_zRaporu(8, "B", " ")
        dosya.Ekle_zRaporu(8, "B", dil_Sec.MsgBox_Mesaj(Me, "genelbilgiler"))
        dosya.Ekle_zRaporu(8, "B", "---------------------------------------")
        ' The sold-item count includes DURUM 0 and 1, so treat items are also counted in the
        ' total.
        notsorgusu = "SELECT SUM(FISDETAY.MIKTAR) AS ADET FROM FISDETAY LEFT OUTER JOIN STOK ON FISDETAY.STOKID = STOK.ID WHERE ((FISDETAY.DURUM = 0) OR (FISDETAY.DURUM = 1)) AND (FISDETAY.FISID IN (SELECT FISID FROM CARIHESAP WHERE (ZNO = " & ZNO & ") AND (KASANO = " & KASANO & ")))"
        dosya.Ekle_zRaporu(8, "B", dil_Sec.MsgBox_Mesaj(Me, "toplamsatilanurunsayisi").PadRight(30, " ") & Da.Degerver(notsorgusu).PadLeft(9, " "))
        notsorgusu = "SELECT SUM(FISDETAY.MIKTAR) AS ADET FROM FISDETAY LEFT OUTER JOIN STOK ON FISDETAY.STOKID = STOK.ID WHERE (FISDETAY.DURUM = 1) AND (FISDETAY.FISID IN (SELECT FISID FROM CARIHESAP  WHERE (ZNO = " & ZNO & ") AND (KASANO = " & KASANO & ")))"
        dosya.Ekle_zRaporu(8, "B", dil_Sec.MsgBox_Mesaj(Me, "ikramurunsayisi").PadRight(30, " ") & Da.Degerver(notsorgusu).PadLeft(9, " "))
        notsorgusu = "SELECT COUNT(IPTALFISDETAY.STOKID) AS SAYI FROM IPTALBASLIK INNER JOIN IPTALFISDETAY ON IPTALBASLIK.ID = IPTALFISDETAY.FISID  WHERE (IPTALBASLIK.ZNO = " & ZNO & ") AND (IPTALBASLIK.KASANO = " & KASANO & ")"
        dosya.Ekle_zRaporu(8, "B", dil_Sec.MsgBox_Mesaj(Me, "iptalurunsayisi").PadRight(30, " ") & _yuvarla(Da.Degerver(notsorgusu)).PadLeft(9, " "))
        notsorgusu = "SELECT SUM(FISDETAY.MIKTAR) AS ADET FROM FISDETAY LEFT OUTER JOIN STOK ON FISDETAY.STOKID = STOK.ID WHERE (FISDETAY.DURUM = 2) AND (FISDETAY.FISID IN (SELECT FISID FROM CARIHESAP WHERE (ZNO = " & ZNO & ") AND (KASANO = " & KASANO & ")))"
        dosya.Ekle_zRaporu(8, "B", dil_Sec.MsgBox_Mesaj(Me, "iadeurunsayisi").PadRight(30, " ") & Da.Degerver(notsorgusu).PadLeft(9, " "))
        dosya.Ekle_zRaporu(8, "B", "---------------------------------------")
        dosya.Ekle_zRaporu(8, "B", " ")
        dosya.Ekle_zRaporu(8, "B", dil_Sec.MsgBox_Mesaj(Me, "odemeturlerinegore"))
        dosya.Ekle_zRaporu(8, "B", "---------------------------------------")
        ' Columns 4–11 of grd's totals row are the payment-type columns. Header line breaks are
        ' replaced so that each name fits on one 25-character slot.
        For s = 4 To 11
            strZno = _yuvarla(grd.Rows(0).Cells(s).Value.ToString)
            dosya.Ekle_zRaporu(8, "B", Mid(grd.Columns(s).HeaderText.ToString.Replace(vbCrLf, " "), 1, 25).PadRight(25, " ") & strZno.PadLeft(14, " "))
        Next
        dosya.Ekle_zRaporu(7, "R", "NOT IN " & dil_Sec.MsgBox_Mesaj(Me, "ikramdedilenurunler"))
        dosya.Ekle_zRaporu(8, "B", "---------------------------------------")
        ' Column 3 of grd's totals row is the summed Fiş Tutarı, printed as total turnover.
        strZno = _yuvarla(grd.Rows(0).Cells(3).Value.ToString)
        dosya.Ekle_zRaporu(12, "B", Mid(dil_Sec.MsgBox_Mesaj(Me, "toplamCiro").Replace(vbCrLf, " "), 1, 16).PadRight(16, " ") & strZno.PadLeft(10, " "))
        dosya.Ekle_zRaporu(8, "N", " ")
        dosya.Ekle_zRaporu(8, "N", dil_Sec.MsgBox_Mesaj(Me, "acikadisyonlardahiledilmemistir"))
        notsorgusu = "SELECT COUNT(FISID) AS SAYI FROM CARIHESAP WHERE (ZNO = " & ZNO & ") AND (KASANO = " & KASANO & ")"
        dosya.Ekle_zRaporu(8, "B", dil_Sec.MsgBox_Mesaj(Me, "kesilenfissayisi").PadRight(30, " ") & _yuvarla(Da.Degerver(notsorgusu)).PadLeft(9, " "))
        ' Cancelled headers whose NOTU is 'SI' are left out of this count.
        notsorgusu = "SELECT COUNT(ID) AS SAYI FROM IPTALBASLIK WHERE (NOTU<>'SI') AND (ZNO = " & ZNO & ") AND (KASANO = " & KASANO & ")"
        dosya.Ekle_zRaporu(8, "B", dil_Sec.MsgBox_Mesaj(Me, "iptaiedilenfissayisi").PadRight(30, " ") & _yuvarla(Da.Degerver(notsorgusu)).PadLeft(9, " "))
        dosya.Ekle_zRaporu(8, "B", " ")
        dosya.Ekle_zRaporu(8, "B", dil_Sec.MsgBox_Mesaj(Me, "caritahsilatlar"))
        dosya.Ekle_zRaporu(8, "B", "---------------------------------------")
        ' Prints six of agrd's payment-type columns (3–8) from the totals row, after which the
        ' detail loop prints each collection.
        For s = 3 To 8
            strZno = _yuvarla(agrd.Rows(0).Cells(s).Value.ToString)
            dosya.Ekle_zRaporu(8, "B", Mid(agrd.Columns(s).HeaderText.ToString.Replace(vbCrLf, " "), 1, 25).PadRight(25, " ") & strZno.PadLeft(14, " "))
        Next
        dosya.Ekle_zRaporu(8, "B", " ")
        dosya.Ekle_zRaporu(8, "B", dil_Sec.MsgBox_Mesaj(Me, "tahsilatdetay"))
        For s = 1 To agrd.RowCount - 1
            ' The name is cut at 25 characters but padded only to 20, so names longer than 20
            ' characters push the amount to the right. The amount shown comes from column 3, the
            ' "Nakit" column.
            dosya.Ekle_zRaporu(8, "B", Mid(agrd.Rows(s).Cells(0).Value.ToString, 1, 25).PadRight(20, " ") & agrd.Rows(s).Cells(3).Value.ToString.PadLeft(12, " "))
            If agrd.Rows(s).Cells(1).Value.ToString.Trim <> "" Then
                dosya.Ekle_zRaporu(8, "R", Mid(agrd.Rows(s).Cells(1).Value.ToString, 1, 40).PadRight(40, " "))
            End If
        Next
        dosya.Ekle_zRaporu(8, "B", "---------------------------------------")
        ' Column 2 of row 0 holds the grand total that Rapor built as the sum of each row's
        ' payment-type columns.
        strZno = _yuvarla(agrd.Rows(0).Cells(2).Value.ToString)
        dosya.Ekle_zRaporu(12, "B", Mid(dil_Sec.MsgBox_Mesaj(Me, "toplamTahsilat").Replace(vbCrLf, " "), 1, 16).PadRight(16, " ") & strZno.PadLeft(10, " "))
        dosya.Ekle_zRaporu(8, "B", " ")
        dosya.Ekle_zRaporu(8, "B", dil_Sec.MsgBox_Mesaj(Me, "cariodemeler"))
        dosya.Ekle_zRaporu(8, "B", "---------------------------------------")
        ' Same layout as the collection block, applied to the payments grid.
        For s = 3 To 8
            strZno = _yuvarla(ogrd.Rows(0).Cells(s).Value.ToString)
            dosya.Ekle_zRaporu(8, "B", Mid(ogrd.Columns(s).HeaderText.ToString.Replace(vbCrLf, " "), 1, 25).PadRight(25, " ") & strZno.PadLeft(14, " "))
        Next
        dosya.Ekle_zRaporu(8, "B", " ")
        dosya.Ekle_zRaporu(8, "B", dil_Sec.MsgBox_Mesaj(Me, "odemeatdetay"))
        For s = 1 To ogrd.RowCount - 1
            dosya.Ekle_zRaporu(8, "B", Mid(ogrd.Rows(s).Cells(0).Value.ToString, 1, 25).PadRight(20, " ") & ogrd.Rows(s).Cells(3).Value.ToString.PadLeft(12, " "))
            If ogrd.Rows(s).Cells(1).Value.ToString.Trim <> "" Then
                dosya.Ekle_zRaporu(8, "R", Mid(ogrd.Rows(s).Cells(1).Value.ToString, 1, 40).PadRight(40, " "))
            End If
        Next
        dosya.Ekle_zRaporu(8, "B", "---------------------------------------")
        strZno = _yuvarla(ogrd.Rows(0).Cells(2).Value.ToString)
        dosya.Ekle_zRaporu(12, "B", Mid(dil_Sec.MsgBox_Mesaj(Me, "toplamodeme").Replace(vbCrLf, " "), 1, 16).PadRight(16, " ") & strZno.PadLeft(10, " "))
        dosya.Ekle_zRaporu(8, "B", " ")
        ' Contains the label and balance text that Rapor wrote, so this line reflects the latest
        ' Rapor call.
        dosya.Ekle_zRaporu(14, "B", kasadakipara.Text)
        dosya.Ekle_zRaporu(8, "B", " ")
        If znotu.Trim <> "" Then
            dosya.Ekle_zRaporu(8, "B", "---------------------------------------")
            dosya.Ekle_zRaporu(10, "B", znotu)
        End If
        ' Reads the report back as windows-1254 text. The second StreamReader replaces the first
        ' one on the same stream.
        Dim st As New FileStream((yizici_Yolu & "\adisyon"), FileMode.Open, FileAccess.Read)
        Dim sr As New StreamReader(st)
        sr = New StreamReader(st, System.Text.Encoding.GetEncoding("windows-1254"))
        Dim TMPSTR As String = sr.ReadToEnd
        sr.Close()
        rtb.Text = ""
        ' Only the size/style prefixes listed here are removed for display. Lines written with
        ' other pairs, such as 7]N], 8]R] or 14]B], keep their prefix.
        rtb.Text = TMPSTR.Replace("8]B]", "").Replace("10]B]", "").Replace("12]B]", "").Replace("20]B]", "").Replace("8]N]", "")
        If Err.Number <> 0 Then
            Dim hata As New Errorr : hata.WriteLog(Me.Name & "_raporVer" & Err.Description, "")
        End If
        Err.Clear()
    End Sub
    ''' <summary>
    ''' Re-renders the clicked closed Z with the per-product section but does not print it. It
    ''' leaves the Z number in both X buttons' Tags and the note in rtb.Tag for the reprint handlers
    ''' below.
    ''' </summary>
    Private Sub zler_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles zler.Click
        On Error Resume Next
        Dim kacinciSatir As Integer = 0
        kacinciSatir = zler.CurrentCell.RowIndex
        RaporVer(zler(0, kacinciSatir).Value, zler(4, kacinciSatir).Value, yazdirmaSekli.urunlu, "zraporu")
        xyazdirurunlu.Tag = zler(0, kacinciSatir).Value
        xyazdirurunsuz.Tag = zler(0, kacinciSatir).Value
        rtb.Tag = zler(4, kacinciSatir).Value
        Err.Clear()
    End Sub
    ''' <summary>
    ''' Reprints the stored Z under the X title with the per-product section. It is skipped when the
    ''' Tag text is "A". If no Z row has been clicked, the Tag read fails and On Error Resume Next
    ''' skips the following steps.
    ''' </summary>
    Private Sub yazdirurunlu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles xyazdirurunlu.Click
        On Error Resume Next
        If xyazdirurunlu.Tag.ToString <> "A" Then
            RaporVer(xyazdirurunlu.Tag.ToString, rtb.Tag.ToString, yazdirmaSekli.urunlu, "xraporu")
            Dim dosya As New dosya
            dosya.yaz_zRaporu()
        End If
        Err.Clear()
    End Sub

    ''' <summary>
    ''' Reprints the stored Z under the X title without the per-product section, and skips when the
    ''' Tag text is "A".
    ''' </summary>
    Private Sub yazdirurunsuz_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles xyazdirurunsuz.Click
        On Error Resume Next
        If xyazdirurunsuz.Tag.ToString <> "A" Then
            RaporVer(xyazdirurunsuz.Tag.ToString, rtb.Tag.ToString, yazdirmaSekli.urunsuz, "xraporu")
            Dim dosya As New dosya
            dosya.yaz_zRaporu()
        End If
        Err.Clear()
    End Sub

    Private Sub kapat_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles kapat.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only the receipt-collections grid is exported. The export name is the raraporlar text with
    ''' all spaces removed.
    ''' </summary>
    Private Sub excel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles excel.Click
        Dim excel_aktar As New excel
        excel_aktar.aktar(Me.grd, Me.raporlar.Text.Trim.Replace(" ", ""), Me.excel)
    End Sub
#Region " Değişkenler..."

    ''' <summary>
    ''' Holds the rendered report text. Its Tag holds the note of the last clicked Z.
    ''' </summary>
    Private rtb As New RichTextBox
    ''' <summary>
    ''' urunlu adds the per-product sales section to the report, and urunsuz leaves it out. All
    ''' other sections are the same in both modes.
    ''' </summary>
    Enum yazdirmaSekli
        urunlu
        urunsuz
    End Enum

#End Region

End Class
