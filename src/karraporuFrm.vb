''' <summary>
''' Builds a profit report for a date range. Rapor totals sales lines (ISLEMTURU=0) per item and
''' price into grd, and sums BORC for CARI type 3 accounts into masraf. It then writes the KAR total
''' into row 0, rounds columns 1 to 4, and shows the total minus masraf in karX, coloured green or
''' red. On load both dates are set to today, lokasyonlar is filled and the report runs; raporla
''' reruns it and excel exports grd. Errors do not stop execution and are logged once at the end.
''' </summary>
Public Class karraporuFrm
    Private Sub Rapor()
        On Error Resume Next
        Dim dal As New DAL
        Dim sorgu As String = ""
        Dim sorgu2 As String = ""

        ' Both branches run the same expense query; only the sales query changes, adding the
        ' location condition and grouping by BASLIK.LOKASYONID.
        If tumlokasyonlar.Checked = True Then
            sorgu = "SELECT STOK.ADI,SUM(FISDETAY.MIKTAR) AS MIKTAR,FISDETAY.FIYAT,FISDETAY.ALISFIYATI, SUM(FISDETAY.MIKTAR * FISDETAY.FIYAT - FISDETAY.MIKTAR * FISDETAY.ALISFIYATI) AS KAR FROM FISDETAY INNER JOIN STOK ON FISDETAY.STOKID = STOK.ID LEFT OUTER JOIN BASLIK ON FISDETAY.FISID = BASLIK.ID WHERE (FISDETAY.ISLEMTURU=0) AND " & _
      "BASLIK.TARIH >= CONVERT(datetime,'" & tarih_cevir(t1.Value, Tarih.ilk) & "') and BASLIK.TARIH < CONVERT(datetime,'" & tarih_cevir(t2.Value, Tarih.son) & "') " & _
            "GROUP BY STOK.ADI, FISDETAY.FIYAT, FISDETAY.ALISFIYATI "
            ' The date range is half-open, from the tarih_cevir(t1, Tarih.ilk) result inclusive up
            ' to the tarih_cevir(t2, Tarih.son) result exclusive.
            sorgu2 = "SELECT  SUM(CARIHESAP.BORC) AS TUTAR FROM CARIHESAP INNER JOIN CARI ON CARIHESAP.CARIID = CARI.ID WHERE (CARI.TURU = 3) AND (CARIHESAP.TARIH >= CONVERT(datetime,'" & tarih_cevir(t1.Value, Tarih.ilk) & "') AND CARIHESAP.TARIH < CONVERT(datetime,'" & tarih_cevir(t2.Value, Tarih.son) & "'))"
            masraf.Text = _yuvarla(dal.Degerver(sorgu2)) 'toplam masraf degeri
        Else
            sorgu = "SELECT STOK.ADI,SUM(FISDETAY.MIKTAR) AS MIKTAR,FISDETAY.FIYAT,FISDETAY.ALISFIYATI, SUM(FISDETAY.MIKTAR * FISDETAY.FIYAT - FISDETAY.MIKTAR * FISDETAY.ALISFIYATI) AS KAR FROM FISDETAY INNER JOIN STOK ON FISDETAY.STOKID = STOK.ID LEFT OUTER JOIN BASLIK ON FISDETAY.FISID = BASLIK.ID WHERE (FISDETAY.ISLEMTURU=0) AND " & lokasyon_sorgu(lokasyonlar.SelectedValue) & " AND" & _
     " (BASLIK.TARIH >= CONVERT(datetime,'" & tarih_cevir(t1.Value, Tarih.ilk) & "') and BASLIK.TARIH < CONVERT(datetime,'" & tarih_cevir(t2.Value, Tarih.son) & "')) " & _
     "GROUP BY BASLIK.LOKASYONID,STOK.ADI, FISDETAY.FIYAT, FISDETAY.ALISFIYATI"
            sorgu2 = "SELECT  SUM(CARIHESAP.BORC) AS TUTAR FROM CARIHESAP INNER JOIN CARI ON CARIHESAP.CARIID = CARI.ID WHERE (CARI.TURU = 3) AND (CARIHESAP.TARIH >= CONVERT(datetime,'" & tarih_cevir(t1.Value, Tarih.ilk) & "') AND CARIHESAP.TARIH < CONVERT(datetime,'" & tarih_cevir(t2.Value, Tarih.son) & "'))"
            masraf.Text = _yuvarla(dal.Degerver(sorgu2)) 'toplam masraf degeri
        End If
        ' Grid columns follow the SELECT order: 0 ADI, 1 MIKTAR, 2 FIYAT, 3 ALISFIYATI, 4 KAR.
        Call dal.data_Grid_doldur(sorgu, "KARRAPORU", grd, True)
        grd.ReadOnly = True
        Call grd_boy_ayarla(grd)
        'burdan itibaren grid hesaplamalar
        grd.Rows(0).DefaultCellStyle.BackColor = Color.Red
        grd.Rows(0).DefaultCellStyle.ForeColor = Color.White
        grd.Rows(0).DefaultCellStyle.Font = New Font("Arial", 10, FontStyle.Bold)
        grd.Rows(0).Cells(0).Value = "TOPLAM"
        grd.Rows(0).Cells(4).Value = 0

        'toplam kar

        For x1 As Integer = 1 To grd.Rows.Count - 1 Step 1
            If Not IsDBNull(grd.Rows(x1).Cells(4).Value) Then
                grd.Rows(0).Cells(4).Value = grd.Rows(0).Cells(4).Value + grd.Rows(x1).Cells(4).Value
            End If
        Next

        ' Rounding runs after the sum, so the total is built from unrounded values and only
        ' rounded for display.
        For i As Integer = 1 To 4 Step 1

            For y As Integer = 0 To grd.Rows.Count - 1 Step 1 'satirlar

                If Not IsDBNull(grd.Rows(y).Cells(i).Value) Then
                    grd.Rows(y).Cells(i).Value = CDec(_yuvarla(grd.Rows(y).Cells(i).Value))

                End If

            Next

        Next

        ' Both operands are strings that late binding converts to numbers. A total of 15.5 with
        ' masraf 4 gives 11.5.
        karX.Text = _yuvarla(grd.Rows(0).Cells(4).Value.ToString - masraf.Text.ToString)
        'kar sifirdan buyukse arkaplan yesil, degilse kirmizi
        If karX.Text.ToString > 0 Then
            karX.BackColor = Color.Green
            masrafsonrasikar.BackColor = Color.Green
        Else
            karX.BackColor = Color.Red
            masrafsonrasikar.BackColor = Color.Red
        End If


        ' Err holds only the most recent error, so one log entry is written per run.
        If Err.Number <> Nothing Then
            Dim hata As New Errorr
            hata.WriteLog(Me.Name & "_rapor" & Err.Description, "")
        End If
        Err.Clear()
    End Sub

    Private Sub karraporu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        Dim dal As New DAL
        Dim lang As New Language
        ' With both pickers on the same day, the first report covers only today.
        t1.Value = Date.Now
        t2.Value = Date.Now
        Call dal.combo_Doldur("SELECT ID, ADI FROM LOKASYON WHERE USTID = 0", lokasyonlar)
        ' Rapor needs lokasyonlar filled first, because its location branch reads SelectedValue.
        Call Rapor()
        Call lang.dilSecimi(Me) 'dil

        If Err.Number <> Nothing Then
            Dim hata As New Errorr
            hata.WriteLog(Me.Name & "_load" & Err.Description, "")
        End If
        Err.Clear()
    End Sub

    Private Sub raporla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles raporla.Click

        Rapor()
    End Sub

    Private Sub kapat_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles kapat.Click
        Me.Close()
    End Sub

    Private Sub excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles excel.Click
        Dim excel As New excel
        ' The export name is the karraporu text with spaces removed.
        Call excel.aktar(grd, karraporu.Text.Trim.Replace(" ", ""), Me.excel)
    End Sub
End Class
