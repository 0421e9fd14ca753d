''' <summary>
''' Builds a stock inventory report in the grid, listing each barcode's item name, total quantity,
''' its price under the personel_fiyat_ADI column and the purchase price, along with each quantity
''' multiplied by each of those prices. On load, the location combo is filled first and then Rapor
''' runs. Rapor sums per barcode, either across all locations or for the selected one. It then
''' overwrites grid row 0 with column totals and rounds the values. The report can be rebuilt on
''' demand or exported to Excel.
''' </summary>
Public Class stokEnvanter

    Private Sub stokEnvanter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        Dim veri = (New DAL)
        Dim dil = New Language
        ' Only locations with USTID = 0 are listed, and this must run before Rapor because the
        ' location branch there reads lokasyonlar.SelectedValue.
        veri.combo_Doldur("SELECT ID, ADI FROM LOKASYON WHERE USTID = 0", lokasyonlar)
        Rapor()
        dil.dilSecimi(Me)
        ' With On Error Resume Next, each failing line is skipped and the following lines still
        ' run, so one log entry covers whatever failed last.
        If Err.Number Then
            Dim hata As New Errorr
            hata.WriteLog(Me.Name & "_load" & Err.Description, "")
        End If
        Err.Clear()
    End Sub

    Private Sub raporla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles raporla.Click
        Dim dil = New Language
        Rapor()
        dil.dilSecimi(Me)
    End Sub

    Private Sub Rapor()
        On Error Resume Next
        Dim veri = (New DAL)

        Dim sql As String
        ' Both queries share the same SELECT. The RIGHT OUTER JOIN keeps barcodes that have no
        ' STOKMIKTAR rows, and ISNULL counts them as 0. The other branch only adds the WHERE
        ' condition that lokasyon_sorgu_STOKMIKTAR builds for the chosen location.
        If tumlokasyonlar.Checked = True Then
            ' Items whose summed quantity is zero, negative or missing are dropped. Every non-summed column in the
            ' SELECT must also appear in GROUP BY.
            sql = "SELECT STOKBARKOD.BARKOD,STOK.ADI,SUM(ISNULL(STOKMIKTAR.MIKTAR,0)) AS MIKTAR,STOKBARKOD." & personel_fiyat_ADI & ",  SUM(ISNULL(STOKMIKTAR.MIKTAR,0) * STOKBARKOD." & personel_fiyat_ADI & ") AS SATISAGORE, STOKBARKOD.ALISFIYATI, SUM(ISNULL(STOKMIKTAR.MIKTAR,0) * STOKBARKOD.ALISFIYATI) AS ALISAGORE " &
                 "FROM STOKMIKTAR RIGHT OUTER JOIN STOK INNER JOIN STOKBARKOD ON STOK.ID = STOKBARKOD.STOKID ON STOKMIKTAR.BARKOD = STOKBARKOD.BARKOD " &
                 "GROUP BY STOK.ADI,STOKBARKOD.BARKOD,STOKBARKOD." & personel_fiyat_ADI & ", STOKBARKOD.ALISFIYATI " &
                 "HAVING (SUM(ISNULL(STOKMIKTAR.MIKTAR, 0)) > 0)"
        Else
            sql = "SELECT STOKBARKOD.BARKOD,STOK.ADI,SUM(ISNULL(STOKMIKTAR.MIKTAR,0)) AS MIKTAR,STOKBARKOD." & personel_fiyat_ADI & ", SUM(ISNULL(STOKMIKTAR.MIKTAR,0) * STOKBARKOD." & personel_fiyat_ADI & ") AS SATISAGORE, STOKBARKOD.ALISFIYATI, " &
                 "SUM(ISNULL(STOKMIKTAR.MIKTAR,0) * STOKBARKOD.ALISFIYATI) AS ALISAGORE FROM STOKMIKTAR RIGHT OUTER JOIN STOK INNER JOIN STOKBARKOD ON STOK.ID = STOKBARKOD.STOKID ON STOKMIKTAR.BARKOD = STOKBARKOD.BARKOD " &
                 " WHERE " & lokasyon_sorgu_STOKMIKTAR(lokasyonlar.SelectedValue) &
                 " GROUP BY STOK.ADI,STOKBARKOD.BARKOD,STOKBARKOD." & personel_fiyat_ADI & ", STOKBARKOD.ALISFIYATI HAVING (SUM(ISNULL(STOKMIKTAR.MIKTAR, 0)) > 0)"
        End If



        veri.data_Grid_doldur(sql, "ENVANTER", grd, True)
        grd.ReadOnly = True

        grd_boy_ayarla(grd)
        ' Row 0 is reused as the TOPLAM row, so its fetched values are replaced. If the grid has
        ' no rows, this line errors and is skipped.
        grd.Rows(0).DefaultCellStyle.BackColor = Color.Red
        grd.Rows(0).DefaultCellStyle.ForeColor = Color.White
        grd.Rows(0).DefaultCellStyle.Font = New Font("Arial", 10, FontStyle.Bold)
        grd.Rows(0).Cells(1).Value = "TOPLAM"
        ' In SELECT order, cells 2, 4 and 6 hold MIKTAR, SATISAGORE and ALISAGORE, and they are
        ' zeroed before summing.
        grd.Rows(0).Cells(2).Value = 0
        grd.Rows(0).Cells(4).Value = 0
        grd.Rows(0).Cells(6).Value = 0
        Dim satirlar, sutunlar As Integer
        ' Starting at 1 keeps the total row from adding itself. For example, MIKTAR values 3 and 5
        ' give a total of 8.
        For satirlar = 1 To grd.Rows.Count - 1
            For sutunlar = 2 To 6 Step 2
                If Not IsDBNull(grd.Rows(satirlar).Cells(sutunlar).Value) Then
                    grd.Rows(0).Cells(sutunlar).Value += grd.Rows(satirlar).Cells(sutunlar).Value
                End If
            Next
        Next

        ' Rounding runs after summing, so the totals come from unrounded values. The price columns
        ' 3 and 5 are rounded too.
        For sutunlar = 2 To 6
            For satirlar = 0 To grd.Rows.Count - 1
                If Not IsDBNull(grd.Rows(satirlar).Cells(sutunlar).Value) Then
                    grd.Rows(satirlar).Cells(sutunlar).Value = CDec(_yuvarla(grd.Rows(satirlar).Cells(sutunlar).Value))
                End If


            Next
        Next
        If Err.Number Then
            Dim hata As New Errorr
            hata.WriteLog(Me.Name & "_rapor" & Err.Description, "")
        End If
        Err.Clear()
    End Sub

    Private Sub kapat_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles kapat.Click
        Me.Close()
    End Sub

    Private Sub excel_Click(sender As Object, e As EventArgs) Handles excel.Click
        Dim exc As New excel
        ' The sheet name is the button text without spaces, so "Stok Envanter" becomes
        ' "StokEnvanter".
        exc.aktar(grd, stokenvanterbtn.Text.Trim.Replace(" ", ""), Me.excel)
    End Sub

End Class
