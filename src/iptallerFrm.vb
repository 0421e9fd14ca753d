''' <summary>
''' Builds a grid report of rows from IPTALBASLIK, IPTALFISDETAY and CARI within a date range, for
''' all locations or for the one picked in lokasyonlar. On load, both date pickers are set to now,
''' the location combo is filled, the report runs and the language is applied. The report button
''' reruns it, and the Excel button exports the grid. Report and load run under On Error Resume
''' Next, so failing steps are skipped and logged once at the end.
''' </summary>
Public Class iptallerFrm

    Private Sub Rapor()
        On Error Resume Next
        Dim DAL As New DAL
        Dim sql As String = ""
        Dim sorgu As String = ""
        If tumlokasyonlar.Checked Then
            ' The start date is inclusive (t1 with Tarih.ilk) and the end date is exclusive (t2
            ' with Tarih.son). Grouping by IPTALBASLIK.ID keeps each header's lines apart even
            ' when the item name and reason match.
            sql = "SELECT IPTALBASLIK.TARIH, CARI.ADI AS PERSONEL, IPTALFISDETAY.ADI, SUM(IPTALFISDETAY.MIKTAR) AS MIKTAR, SUM(IPTALFISDETAY.TUTAR + IPTALFISDETAY.EKFIYATTOPLAMI) AS TUTAR, IPTALBASLIK.IPTALSEBEBI FROM IPTALBASLIK INNER JOIN IPTALFISDETAY ON IPTALBASLIK.ID = IPTALFISDETAY.FISID LEFT OUTER JOIN CARI ON IPTALBASLIK.PERSONELID = CARI.ID WHERE IPTALBASLIK.TARIH >= CONVERT(datetime,'" & tarih_cevir(t1.Value, Tarih.ilk) & "') and IPTALBASLIK.TARIH < CONVERT(datetime,'" & tarih_cevir(t2.Value, Tarih.son) & "') " & "GROUP BY IPTALFISDETAY.ADI,IPTALBASLIK.IPTALSEBEBI,IPTALBASLIK.ID,IPTALBASLIK.TARIH,CARI.ADI ORDER BY IPTALBASLIK.ID"
        Else
            ' The filter text from lokasyon_sorgu_iptal for the selected ID is put first in the
            ' WHERE clause.
            sql = "SELECT IPTALBASLIK.TARIH, CARI.ADI AS PERSONEL, IPTALFISDETAY.ADI, SUM(IPTALFISDETAY.MIKTAR) AS ADET, SUM(IPTALFISDETAY.TUTAR + IPTALFISDETAY.EKFIYATTOPLAMI) AS TUTAR, IPTALBASLIK.IPTALSEBEBI FROM IPTALBASLIK INNER JOIN IPTALFISDETAY ON IPTALBASLIK.ID = IPTALFISDETAY.FISID LEFT OUTER JOIN CARI ON IPTALBASLIK.PERSONELID = CARI.ID WHERE " & lokasyon_sorgu_iptal(CInt(lokasyonlar.SelectedValue)) & " AND IPTALBASLIK.TARIH >= CONVERT(datetime,'" & tarih_cevir(t1.Value, Tarih.ilk) & "') and IPTALBASLIK.TARIH < CONVERT(datetime,'" & tarih_cevir(t2.Value, Tarih.son) & "') " & "GROUP BY IPTALFISDETAY.ADI,IPTALBASLIK.IPTALSEBEBI,IPTALBASLIK.ID,IPTALBASLIK.TARIH,CARI.ADI ORDER BY IPTALBASLIK.ID"
        End If
        DAL.data_Grid_doldur(sql, "IPTALLER", grd, True)
        grd.ReadOnly = True

        grd_boy_ayarla(grd)
        ' Row 0 is styled as the total row. If the grid is empty, this indexing raises an error,
        ' and the remaining steps are skipped until the log check.
        grd.Rows(0).DefaultCellStyle.BackColor = Color.Red
        grd.Rows(0).DefaultCellStyle.ForeColor = Color.White
        grd.Rows(0).DefaultCellStyle.Font = New Font("Arial", 10, FontStyle.Bold)

        ' Row 0 is the total row. Its amount cell (index 4) is reset, then takes the sum of rows 1
        ' onward, skipping DBNull. For example, 10, DBNull and 20.5 give 30.5.
        grd.Rows(0).Cells(4).Value = 0
        For i As Integer = 1 To grd.Rows.Count - 1
            If Not IsDBNull(grd.Rows(i).Cells(4).Value) Then
                grd.Rows(0).Cells(4).Value = grd.Rows(0).Cells(4).Value + grd.Rows(i).Cells(4).Value 'TOPLAM SATIRINDAYIZ
            End If
        Next

        ' Columns 3 and 4 of every row, including the total, go through _yuvarla as text and are
        ' stored back as Decimal. This runs after summing, so the total comes from unrounded
        ' values.
        For k As Integer = 3 To 4
            For i As Integer = 0 To grd.Rows.Count - 1
                If Not IsDBNull(grd.Rows(i).Cells(k).Value) Then
                    grd.Rows(i).Cells(k).Value = CDec(_yuvarla(CStr(grd.Rows(i).Cells(k).Value)))
                End If
            Next
        Next
        If Err.Number Then
            Dim hata As New Errorr
            hata.WriteLog(Me.Name & "_rapor" & Err.Description, "")
        End If
        Err.Clear()
    End Sub
    Private Sub iptallerFrm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        Dim veriErisim As New DAL
        Dim dil As New Language

        t1.Value = Date.Now
        t2.Value = Date.Now

        ' Only LOKASYON rows with USTID 0 are offered. The combo must be filled before Rapor,
        ' which may read its SelectedValue.
        veriErisim.combo_Doldur("SELECT ID, ADI FROM LOKASYON WHERE USTID = 0", lokasyonlar)

        Rapor()
        dil.dilSecimi(Me)
        If Err.Number Then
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
        Dim aktarici As New excel
        ' The export name is iptaller's text with all spaces removed.
        aktarici.aktar(grd, iptaller.Text.Trim.Replace(" ", ""), Me.excel)
    End Sub
End Class
