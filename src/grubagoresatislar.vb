''' <summary>
''' Shows sales quantity and amount summed per stock group in grd for a chosen period. Each period
''' button builds a SQL condition on BASLIK.TARIH and passes it to rapor, which joins it with the
''' fixed detail filters and, unless all locations is checked, with a location condition. Load fills
''' the location combo, runs today's report, then applies the language. Errors are written to the
''' log instead of being raised.
''' </summary>
Public Class grubagoresatislar
    ''' <summary>
    ''' tarih must be a complete SQL boolean expression, because it is concatenated straight into
    ''' the WHERE clause.
    ''' </summary>
    Public Sub rapor(ByVal tarih As String)
        On Error Resume Next
        Dim dal As New DAL
        Dim sorgu As String
        If tumlokasyonlar.Checked = True Then
            ' The right outer joins keep detail rows that have no matching stock or group, so
            ' their totals are collected under a null group name.
            sorgu = "SELECT STOKGRUP.ADI AS GRUP, SUM(FISDETAY.MIKTAR) AS MIKTAR, SUM(FISDETAY.TUTAR) AS TUTAR " & _
                 "FROM STOKGRUP RIGHT OUTER JOIN STOK ON STOKGRUP.ID = STOK.STOKGRUPID RIGHT OUTER JOIN FISDETAY ON STOK.ID = FISDETAY.STOKID LEFT OUTER JOIN BASLIK ON FISDETAY.FISID = BASLIK.ID " & _
                 "WHERE (FISDETAY.ISLEMTURU=0) AND (FISDETAY.YON = - 1) AND (FISDETAY.DURUM = 0) AND " & tarih & "GROUP BY dbo.STOKGRUP.ADI"
        Else
            ' The location condition comes from lokasyon_sorgu for the combo's selected value.
            sorgu = "SELECT STOKGRUP.ADI AS GRUP, SUM(FISDETAY.MIKTAR) AS MIKTAR, SUM(FISDETAY.TUTAR) AS TUTAR " & _
                 "FROM STOKGRUP RIGHT OUTER JOIN STOK ON STOKGRUP.ID = STOK.STOKGRUPID RIGHT OUTER JOIN FISDETAY ON STOK.ID = FISDETAY.STOKID LEFT OUTER JOIN BASLIK ON FISDETAY.FISID = BASLIK.ID " & _
                 "WHERE (FISDETAY.ISLEMTURU=0) AND (FISDETAY.YON = - 1) AND (FISDETAY.DURUM = 0) AND " & tarih & " AND " & genleDegiskenler.lokasyon_sorgu(lokasyonlar.SelectedValue) & " GROUP BY dbo.STOKGRUP.ADI"
        End If

        dal.data_Grid_doldur(sorgu, "GOYC", grd, False)

        grd.ReadOnly = True

        genleDegiskenler.grd_boy_ayarla(grd)

        ' With On Error Resume Next, a failing step does not stop the later steps, and the error
        ' description is logged with the form name and method suffix.
        If Err.Number <> 0 Then
            Dim hata As New Errorr
            hata.WriteLog(Me.Name & "_rapor" & Err.Description, "")
        End If
        Err.Clear()
    End Sub

    Private Sub grubagoresatislar_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        Dim dal As New DAL
        Dim dil As New Language

        ' The combo is filled before rapor runs, because the location branch reads its
        ' SelectedValue.
        dal.combo_Doldur("SELECT ID, ADI FROM LOKASYON WHERE USTID = 0", lokasyonlar)

        ' Today's range runs from the ilk conversion, inclusive, to the son conversion, exclusive.
        Dim tarih As String = "BASLIK.TARIH >= CONVERT(datetime,'" & genleDegiskenler.tarih_cevir(Date.Now.Date, genleDegiskenler.Tarih.ilk) & "') and " & _
                                "BASLIK.TARIH < CONVERT(datetime,'" & genleDegiskenler.tarih_cevir(Date.Now.Date, genleDegiskenler.Tarih.son) & "')"

        rapor(tarih)
        dil.dilSecimi(Me)

        If Err.Number <> 0 Then
            Dim hata As New Errorr
            hata.WriteLog(Me.Name & "_load" & Err.Description, "")
        End If
        Err.Clear()
    End Sub

    Private Sub bugun_Click(sender As Object, e As EventArgs) Handles bugun.Click
        Dim tarih As String = "BASLIK.TARIH >= CONVERT(datetime,'" & genleDegiskenler.tarih_cevir(Date.Now.Date, genleDegiskenler.Tarih.ilk) & "') and " & _
                               "BASLIK.TARIH < CONVERT(datetime,'" & genleDegiskenler.tarih_cevir(Date.Now.Date, genleDegiskenler.Tarih.son) & "')"
        rapor(tarih)
    End Sub

    Private Sub buhafta_Click(sender As Object, e As EventArgs) Handles buhafta.Click
        ' With vbMonday, Monday is 1 and Sunday is 7, and DateAdd with Weekday adds plain days. On
        ' a Wednesday, gun is 3, so bas is two days back and son is four days ahead.
        Dim gun As Integer = Weekday(Date.Now.Date, vbMonday)

        Dim bas As Date = DateAdd(DateInterval.Weekday, -1 * (gun - 1), Date.Now.Date)
        Dim son As Date = DateAdd(DateInterval.Weekday, (7 - gun), Date.Now.Date)

        Dim tarih As String = "BASLIK.TARIH >= CONVERT(datetime,'" & genleDegiskenler.tarih_cevir(bas, genleDegiskenler.Tarih.ilk) & "') and " & _
                               "BASLIK.TARIH < CONVERT(datetime,'" & genleDegiskenler.tarih_cevir(son, genleDegiskenler.Tarih.son) & "')"
        rapor(tarih)
    End Sub

    Private Sub buay_Click(sender As Object, e As EventArgs) Handles buay.Click
        ' The month is matched by comparing the year and month parts as integers.
        Dim tarih As String = "DATEPART(YEAR, BASLIK.TARIH)  =" & Date.Now.Year & " AND DATEPART(MONTH, BASLIK.TARIH)  =" & Date.Now.Month
        rapor(tarih)
    End Sub

    Private Sub buyil_Click(sender As Object, e As EventArgs) Handles buyil.Click
        Dim tarih As String = "DATEPART(YEAR, BASLIK.TARIH)  =" & Date.Now.Year
        rapor(tarih)
    End Sub

    Private Sub kapat_Click_1(sender As Object, e As EventArgs) Handles kapat.Click
        Me.Close()
    End Sub

    Private Sub excel_Click(sender As Object, e As EventArgs) Handles excel.Click
        Dim excel As New excel
        ' The file name is the title label's text with its spaces removed.
        excel.aktar(grd, grubagoresatis.Text.Trim.Replace(" ", ""), Me.excel)
    End Sub
End Class
