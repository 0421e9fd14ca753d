''' <summary>
''' Lists stock items, with their barcode, a price column chosen by personel_fiyat_ADI and purchase
''' price, that have no FISDETAY rows of ISLEMTURU 0 whose latest header date is on or after a
''' cutoff of today minus the day count typed in gun. The check covers all locations, or only the
''' location picked in lokasyonlar. On load, the form fills the location list, sets 30 days and runs
''' the report. The grid can then be exported to Excel.
''' </summary>
Public Class satilmayanurunler
    Private Sub raporla_Click(sender As System.Object, e As System.EventArgs) Handles raporla.Click
        rapor()
    End Sub
    Sub rapor()
        ' Any failing step, such as CInt on non-numeric day text or a failed query, stops the
        ' report; that error is logged and shown.
        On Error GoTo hata_yakala
        Dim dal As New DAL
        ' Blank day text becomes 0, so the cutoff is today itself.
        If gun.Text.Trim = "" Then
            gun.Text = 0
        End If
        Dim sorgu As String
        If tumlokasyonlar.Checked Then

            ' With gun = 30 the cutoff is today minus 30 days. The LEFT JOIN yields one row per
            ' barcode, or one row with empty barcode fields for an item with none.
            sorgu = "SELECT STOK.ID,STOK.ADI,STOKBARKOD.BARKOD,STOKBARKOD." +
            personel_fiyat_ADI +
            ",STOKBARKOD.ALISFIYATI" +
            " FROM STOK LEFT OUTER JOIN STOKBARKOD ON STOK.ID = STOKBARKOD.STOKID " +
            "WHERE (STOK.ID NOT IN (" +
                  "SELECT FISDETAY.STOKID FROM BASLIK RIGHT OUTER JOIN FISDETAY ON BASLIK.ID = FISDETAY.FISID " +
                  "GROUP BY dbo.FISDETAY.STOKID,FISDETAY.ISLEMTURU " +
                  "HAVING (FISDETAY.ISLEMTURU=0) AND (MAX(dbo.BASLIK.TARIH) >= CONVERT(datetime,'" &
                  tarih_cevir(DateAdd(DateInterval.Day, -CInt(gun.Text), Date.Now.Date), Tarih.son) & "'))))"
        Else
            ' Grouping also by LOKASYONID and adding the lokasyon_sorgu condition limits the
            ' exclusion to records matching the selected location.
            sorgu = "SELECT STOK.ID,STOK.ADI,STOKBARKOD.BARKOD,STOKBARKOD." +
                     personel_fiyat_ADI +
                    ",STOKBARKOD.ALISFIYATI" +
                     " FROM STOK LEFT OUTER JOIN STOKBARKOD ON STOK.ID = STOKBARKOD.STOKID " +
                     "WHERE (STOK.ID NOT IN (" +
                           "SELECT FISDETAY.STOKID FROM BASLIK RIGHT OUTER JOIN FISDETAY ON BASLIK.ID = FISDETAY.FISID " +
                           "GROUP BY dbo.FISDETAY.STOKID,BASLIK.LOKASYONID,FISDETAY.ISLEMTURU " +
                           "HAVING (FISDETAY.ISLEMTURU=0) AND (" & lokasyon_sorgu(lokasyonlar.SelectedValue) &
                           " AND  MAX(BASLIK.TARIH) >= CONVERT(datetime,'" &
                           tarih_cevir(DateAdd(DateInterval.Day, -CInt(gun.Text), Date.Now.Date), Tarih.son) & "'))))"
        End If
        dal.data_Grid_doldur(sorgu, "GOYC", grd, False)
        ' ID is needed by the query but hidden from the user.
        grd.Columns("ID").Visible = False
        grd.ReadOnly = True
        grd_boy_ayarla(grd)
        ' Stops a successful run from falling into the error handler.
        Exit Sub
hata_yakala:
        If Err.Number <> 0 Then
            Dim hata As New Errorr
            hata.WriteLog(Me.Name & "_rapor" & Err.Description, "")
            MsgBox(Err.Description)
        End If
        Err.Clear()
    End Sub

    Private Sub satilmayanurunler_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' A failing step is skipped and the rest still run, so the form opens even if the list
        ' fill or the report fails.
        On Error Resume Next
        Dim dal As New DAL
        Dim dil As New Language
        dal.combo_Doldur("SELECT ID, ADI FROM LOKASYON WHERE USTID = 0", lokasyonlar)
        ' Set before rapor so the first report covers 30 days.
        gun.Text = 30

        rapor()
        dil.dilSecimi(Me)
        If Err.Number <> 0 Then
            Dim hata As New Errorr
            hata.WriteLog(Me.Name & "_load" & Err.Description, "")
        End If
        Err.Clear()
    End Sub

    Private Sub kapat_Click_1(sender As System.Object, e As System.EventArgs) Handles kapat.Click
        Close()
    End Sub

    Private Sub excel_Click(sender As System.Object, e As System.EventArgs) Handles excel.Click
        Dim e1 As New excel
        ' The export name is the label text with all spaces removed.
        e1.aktar(grd, gundursatilayanlar.Text.Trim().Replace(" ", ""), excel)
    End Sub
End Class
