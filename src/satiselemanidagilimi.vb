''' <summary>
''' Shows how many units of each product were sold by each contact flagged GARSONMU = 1 over a
''' chosen period, as a pivot grid with a totals row. Load fills the location combo and runs today's
''' report. Each of the four period buttons builds a SQL condition on BASLIK.TARIH and passes it to
''' rapor, which builds and runs the pivot query, fills grd, then computes row and column totals in
''' the grid itself. Runtime errors are suppressed by On Error Resume Next and logged once at the
''' end of Load and of rapor. The excel button exports the grid.
''' </summary>
Public Class satiselemanidagilimi

    Private Sub satisElemaniDagilimi_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        Dim dil As New Language
        Dim db As New DAL()
        db.combo_Doldur("SELECT ID, ADI FROM LOKASYON WHERE USTID= 0", lokasyonlar)

        rapor("BASLIK.TARIH >= CONVERT(datetime,'" & tarih_cevir(System.DateTime.Now.Date, Tarih.ilk) & "') and BASLIK.TARIH < CONVERT(datetime,'" & tarih_cevir(System.DateTime.Now.Date, Tarih.son) & "')")

        dil.dilSecimi(Me)
        If Err.Number Then
            Dim hata As New Errorr
            hata.WriteLog(Me.Name + "_load" + Err.Description, "")
        End If
        Err.Clear()
    End Sub

    Sub rapor(tarih As String)
        On Error Resume Next
        Dim db = New DAL()
        Dim kolonlar As String
        ' The pivot column list comes either from all flagged contacts or only those matching the
        ' selected top-level location.
        If Me.tumlokasyonlar.Checked = True Then
            kolonlar = db.PivotDegerver("SELECT ADI FROM CARI WHERE (GARSONMU = 1)")
        Else
            kolonlar = db.PivotDegerver("SELECT ADI FROM CARI WHERE (GARSONMU = 1) AND " & lokasyon_sorgu_cari(Me.lokasyonlar.SelectedValue))
        End If
        ' With no contacts to pivot on, the grid is left as it was.
        If kolonlar = "" Then Exit Sub
        Dim sorgu As String
        ' ADET is the negated sum of YON × MIKTAR × CARPAN, limited to ISLEMTURU 0 and DURUM other
        ' than 3. The constant TOPLAM column reserves column 1 for each row's total.
        Dim stok As String = "SELECT STOK.ADI AS URUN,0 AS TOPLAM ," & _
            "CARI.ADI, SUM(FISDETAY.YON * FISDETAY.MIKTAR * FISDETAY.CARPAN)*-1 AS ADET FROM FISDETAY INNER JOIN " & _
                      "BASLIK ON FISDETAY.FISID = BASLIK.ID LEFT OUTER JOIN " & _
                      "STOK ON FISDETAY.STOKID = STOK.ID LEFT OUTER JOIN " & _
                      "CARI ON FISDETAY.PERSONELID = CARI.ID  WHERE (FISDETAY.ISLEMTURU=0) AND (FISDETAY.DURUM <> 3) AND (" & tarih & ") GROUP BY dbo.CARI.ADI, dbo.STOK.ADI"
        sorgu = "SELECT * FROM (" & stok & ") AS YeniTablo Pivot(Sum ([ADET]) FOR ADI IN(" & kolonlar & ")) AS PivotTablosu"
        db.data_Grid_doldur(sorgu, "GOYC", grd, True)
        ' Row 0 is turned into the totals row: it is styled, labelled, and every value cell after
        ' the label is reset to 0 before accumulation.
        grd.Rows(0).DefaultCellStyle.BackColor = Color.Red
        grd.Rows(0).DefaultCellStyle.ForeColor = Color.White
        grd.Rows(0).DefaultCellStyle.Font = New Font("Arial", 10, FontStyle.Bold)
        grd.Rows(0).Cells(0).Value = "TOPLAM"
        For c = 1 To grd.Columns.Count - 1
            grd.Rows(0).Cells(c).Value = 0
        Next
        Dim sutun1 As String
        For r = 1 To grd.Rows.Count - 1

            ' Row totals start at column 2, which skips the product name and the TOPLAM column
            ' itself.
            For c = 2 To grd.Columns.Count - 1

                sutun1 = grd.Rows(r).Cells(c).Value.ToString()
                If IsNumeric(sutun1) Then
                    grd.Rows(r).Cells(1).Value += grd.Rows(r).Cells(c).Value.ToString()
                End If
            Next
            ' Column sums include column 1, so row 0 column 1 ends up holding the total of all row
            ' totals.
            For c = 1 To grd.Columns.Count - 1
                If Not IsDBNull(grd.Rows(r).Cells(c).Value) Then
                    grd.Rows(0).Cells(c).Value += grd.Rows(r).Cells(c).Value
                End If
            Next

        Next

        grd.ReadOnly = True
        grd_boy_ayarla(grd)
        If Err.Number Then
            Dim hata As New Errorr
            hata.WriteLog("Analiz Rapor " + Err.Description, "")
        End If
        Err.Clear()
    End Sub

    Private Sub bugun_Click(sender As System.Object, e As System.EventArgs) Handles bugun.Click
        rapor("BASLIK.TARIH >= CONVERT(datetime,'" & tarih_cevir(System.DateTime.Now.Date, Tarih.ilk) & "') and BASLIK.TARIH < CONVERT(datetime,'" & tarih_cevir(System.DateTime.Now.Date, Tarih.son) & "')")
    End Sub

    Private Sub buhafta_Click(sender As System.Object, e As System.EventArgs) Handles buhafta.Click
        Dim bg_weekday As Integer
        ' With vbMonday, Monday is 1 and Sunday is 7. For a Wednesday, bg_weekday is 3, so the
        ' range runs from two days back (Monday) to four days ahead (Sunday).
        bg_weekday = Weekday(System.DateTime.Now.Date, vbMonday)
        Dim ilkGün As Date = DateAdd(DateInterval.Weekday, (-1 * (bg_weekday - 1)), Date.Now.Date)
        Dim sonGün As Date = DateAdd(DateInterval.Weekday, 7 - (bg_weekday), System.DateTime.Now.Date)
        rapor("BASLIK.TARIH >= CONVERT(datetime,'" & tarih_cevir(ilkGün, Tarih.ilk) & "') and BASLIK.TARIH < CONVERT(datetime,'" & tarih_cevir(sonGün, Tarih.son) & "')")
    End Sub

    Private Sub buay_Click(sender As System.Object, e As System.EventArgs) Handles buay.Click
        ' The month is matched by year and month parts, not by a date range.
        rapor("DATEPART(YEAR, BASLIK.TARIH)  =" & Date.Now.Year & " AND DATEPART(MONTH, BASLIK.TARIH)  =" & System.DateTime.Now.Month)
    End Sub

    Private Sub buyil_Click(sender As System.Object, e As System.EventArgs) Handles buyil.Click
        rapor("DATEPART(YEAR, BASLIK.TARIH)  =" & Date.Now.Year)
    End Sub

    Private Sub kapat_Click(sender As System.Object, e As System.EventArgs) Handles kapat.Click
        Me.Close()
    End Sub

    Private Sub excel_Click(sender As System.Object, e As System.EventArgs) Handles excel.Click
        Dim aktar As New excel
        ' The export name is the button text with spaces removed.
        aktar.aktar(Me.grd, Me.satiselemanibtn.Text.Trim.Replace(" ", ""), Me.excel)
    End Sub

End Class
