''' <summary>
''' Lists type-1 accounts from CARIBAKIYE that have a positive debit in CARIHESAP with a latest date
''' within the last N days, where N comes from the gun box. Load sets N to 30 and runs the report,
''' the report button reruns it, and the excel button exports the grid.
''' </summary>
Public Class gundurodemeYapmayanCariler

    Private Sub raporla_Click(sender As Object, e As EventArgs) Handles raporla.Click
        rapor()
    End Sub

    Sub rapor()
        On Error Resume Next

        Dim dalc As New DAL
        Dim sorgu As String

        ' An empty day box becomes 0, so the cutoff date is today.
        If Me.gun.Text.Trim = "" Then
            Me.gun.Text = 0
        End If

        ' DEVİR is a running total: each row sums the balances of qualifying accounts whose ADI
        ' sorts at or before its own, in the same currency, with a null currency counted as TL.
        ' With gun=30, the cutoff is today minus 30 days.
        sorgu = "SELECT  ID, ADI,TELEFONCEP, ISNULL(PARABIRIMI, 'TL') AS PARABIRIMI, ISNULL(SUM(BORC - ALACAK), 0) AS BAKIYE, " &
                "(SELECT ISNULL(SUM(BORC - ALACAK), 0) AS KBAKIYE FROM CARIBAKIYE AS T2 WHERE (T2.ADI <= T1.ADI) AND T2.TURU=1 AND (T2.ID > 0) AND " &
                "ISNULL(T2.PARABIRIMI, 'TL') = ISNULL(T1.PARABIRIMI, 'TL') AND " &
                "(T2.ID IN (SELECT CARIID FROM CARIHESAP GROUP BY CARIID,BORC HAVING (BORC > 0) AND (MAX(TARIH) >= " &
                "CONVERT(datetime,'" & tarih_cevir(DateAdd(DateInterval.Day, 0 - CInt(Me.gun.Text), Date.Now.Date), Tarih.son) & "'))))) AS DEVİR" &
                " FROM CARIBAKIYE AS T1 WHERE TURU=1 AND (ID > 0) GROUP BY ID, ADI, PARABIRIMI, TELEFONCEP HAVING " &
                "(ID IN (SELECT CARIID FROM CARIHESAP GROUP BY CARIID,BORC HAVING (BORC > 0) AND (MAX(TARIH) >= " &
                "CONVERT(datetime,'" & tarih_cevir(DateAdd(DateInterval.Day, 0 - CInt(Me.gun.Text), Date.Now.Date), Tarih.son) & "')))) ORDER BY ADI"
        dalc.data_Grid_doldur(sorgu, "GOYC", grd, False)
        ' The query returns ID, but the grid hides it.
        Me.grd.Columns("ID").Visible = False
        Me.grd.ReadOnly = True

        grd_boy_ayarla(grd)

        ' On Error Resume Next skips failing lines, so errors surface only here, where they are
        ' logged and not raised.
        If Err.Number <> 0 Then
            Dim logg As New Errorr
            logg.WriteLog(Me.Name & "_rapor" & Err.Description, "")
        End If

        Err.Clear()
    End Sub

    Private Sub gundurodemeYapmayanCariler_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim lng As New Language

        Me.gun.Text = 30
        rapor()
        lng.dilSecimi(Me)
    End Sub

    Private Sub kapat_Click_1(sender As Object, e As EventArgs) Handles kapat.Click
        Me.Close()
    End Sub

    Private Sub excel_Click(sender As Object, e As EventArgs) Handles excel.Click
        Dim exc As New excel

        exc.aktar(grd, gundurodemeyapmayancarilerbtn.Text.Trim.Replace(" ", ""), excel)
    End Sub
End Class
