''' <summary>
''' Lists stock items by the total quantity summed from receipt detail lines, largest first, for a
''' chosen period and optionally one location. Each period button builds a SQL condition on
''' BASLIK.TARIH and passes it to rapor, which splices it into the query, fills grd through DAL,
''' hides STOKID and makes the grid read-only. On load the location combo is filled from top-level
''' locations before today's report runs. The grid can then be exported to Excel.
''' </summary>
Public Class encoksatilanlarvb
    ''' <summary>
    ''' tarih must be a complete SQL boolean expression; it is inserted verbatim inside parentheses
    ''' in the WHERE clause.
    ''' </summary>
    Sub rapor(ByVal tarih As String)
        ' A failing step does not stop the ones after it, and the most recent error is logged at
        ' the end.
        On Error Resume Next
        Dim dal As New DAL : Dim sorgu As String
        ' The two queries differ only in the extra condition built by lokasyon_sorgu from the
        ' selected location.
        If tumlokasyonlar.Checked Then
            ' Only detail rows with ISLEMTURU 0, YON -1 and DURUM 0 are counted. Grouping includes
            ' BARKOD, so an item with two barcodes appears twice, each row carrying the item's
            ' full total.
            sorgu = "SELECT FISDETAY.STOKID, STOKBARKOD.BARKOD,STOK.ADI,STOKGRUP.ADI AS GRUP, " & _
                    "SUM(FISDETAY.MIKTAR) AS MIKTAR FROM BASLIK RIGHT OUTER JOIN FISDETAY ON BASLIK.ID = FISDETAY.FISID " & _
                    "LEFT OUTER JOIN STOKBARKOD RIGHT OUTER JOIN STOK ON STOKBARKOD.STOKID = STOK.ID LEFT OUTER JOIN " & _
                    "STOKGRUP ON STOK.STOKGRUPID = STOKGRUP.ID ON FISDETAY.STOKID = STOK.ID WHERE (FISDETAY.ISLEMTURU=0) AND  " & _
                    "(FISDETAY.YON = - 1) AND (FISDETAY.DURUM = 0) " & _
                    "AND (" & tarih & ") GROUP BY FISDETAY.STOKID, STOK.ADI, STOKGRUP.ADI, STOKBARKOD.BARKOD " & _
                    "ORDER BY MIKTAR DESC"
        Else
            sorgu = "SELECT FISDETAY.STOKID, STOKBARKOD.BARKOD,STOK.ADI,STOKGRUP.ADI AS GRUP, " & _
                      "SUM(FISDETAY.MIKTAR) AS MIKTAR FROM BASLIK RIGHT OUTER JOIN FISDETAY ON BASLIK.ID = FISDETAY.FISID " & _
                      "LEFT OUTER JOIN STOKBARKOD RIGHT OUTER JOIN STOK ON STOKBARKOD.STOKID = STOK.ID LEFT OUTER JOIN " & _
                      "STOKGRUP ON STOK.STOKGRUPID = STOKGRUP.ID ON FISDETAY.STOKID = STOK.ID WHERE (FISDETAY.ISLEMTURU=0) AND (FISDETAY.YON = - 1) AND (FISDETAY.DURUM = 0) " & _
                      "AND (" & tarih & ") AND " & lokasyon_sorgu(lokasyonlar.SelectedValue) & " GROUP BY FISDETAY.STOKID, STOK.ADI, STOKGRUP.ADI, STOKBARKOD.BARKOD " & _
                      "ORDER BY MIKTAR DESC"

        End If

        ' STOKID must be in the result because the next line hides that column by name.
        dal.data_Grid_doldur(sorgu, "GOYC", grd, False)
        grd.Columns("STOKID").Visible = False
        grd.ReadOnly = True
        grd_boy_ayarla(grd)
        If Err.Number <> 0 Then
            Dim hata As New Errorr : hata.WriteLog(Me.Name & "_rapor" & Err.Description, "")
        End If
        Err.Clear()
    End Sub
    Private Sub encoksatilanlarvb_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        Dim dal As New DAL : Dim izinli_gorunum_ As New Language
        dal.combo_Doldur("SELECT ID, ADI FROM LOKASYON WHERE USTID=0", lokasyonlar)
        rapor("BASLIK.TARIH >= CONVERT(datetime,'" & tarih_cevir(Date.Now.Date, Tarih.ilk) & "') and BASLIK.TARIH < CONVERT(datetime,'" & tarih_cevir(Date.Now.Date, Tarih.son) & "')")
        izinli_gorunum_.dilSecimi(Me)
        If Err.Number <> 0 Then
            Dim hata As New Errorr : hata.WriteLog(Me.Name & "_load" & Err.Description, "")
        End If
        Err.Clear()
    End Sub
    Private Sub bugun_Click(sender As System.Object, e As System.EventArgs) Handles bugun.Click
        rapor("BASLIK.TARIH >= CONVERT(datetime,'" & tarih_cevir(Date.Now.Date, Tarih.ilk) & "') and BASLIK.TARIH < CONVERT(datetime,'" & tarih_cevir(Date.Now.Date, Tarih.son) & "')")
    End Sub
    Private Sub buhafta_Click(sender As System.Object, e As System.EventArgs) Handles buhafta.Click
        Dim gund, d As Integer, baslangic, bitis As Date
        ' With Monday as the first day, Monday gives 1 and Sunday gives 7. On a Wednesday gund is
        ' 3.
        gund = Weekday(Date.Now.Date, FirstDayOfWeek.Monday) 'Bugn haftann ksr gn
        ' Wednesday: 3 - 1 = 2 days back gives Monday.
        baslangic = DateAdd(DateInterval.Weekday, -1 * (gund - 1), Date.Now.Date)
        d = 7 - gund
        ' Wednesday: d = 4 days ahead gives Sunday.
        bitis = DateAdd(DateInterval.Weekday, d, Date.Now.Date)
        rapor("BASLIK.TARIH >= CONVERT(datetime,'" & tarih_cevir(baslangic, Tarih.ilk) & "') and BASLIK.TARIH < CONVERT(datetime,'" & tarih_cevir(bitis, Tarih.son) & "')")
    End Sub
    Private Sub buay_Click(sender As System.Object, e As System.EventArgs) Handles buay.Click
        ' Matches rows whose year and month equal the current ones.
        rapor("DATEPART(YEAR, BASLIK.TARIH)  =" & Date.Now.Year & " AND DATEPART(MONTH, BASLIK.TARIH)  =" & Date.Now.Month)
    End Sub
    Private Sub buyil_Click(sender As System.Object, e As System.EventArgs) Handles buyil.Click
        rapor("DATEPART(YEAR, BASLIK.TARIH)  =" & Date.Now.Year)
    End Sub

    Private Sub kapat_Click_1(sender As System.Object, e As System.EventArgs) Handles kapat.Click
        Me.Close()
    End Sub


    Private Sub excel_Click(sender As Object, e As EventArgs) Handles excel.Click
    Dim excl As New excel
    ' The export name is the button text with spaces removed.
    excl.aktar(grd, encoksatilanlarbtn.Text.Trim.Replace(" ", ""), excel)
    End Sub
End Class
