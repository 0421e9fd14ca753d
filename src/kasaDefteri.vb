''' <summary>
''' Shows a day's cash ledger for the chosen cash box and payment type, with receipts on the left,
''' payments on the right, and the balance before the day plus running totals in the top rows. Load
''' fills both combos, sets the date on t to today and calls hesapla. The Rapor button, closing the
''' cash-box dropdown and returning from the transfer dialog each rebuild the grid through hesapla.
''' The transfer button is enabled only while payment type 2 is selected. The excel button exports
''' the grid as it is shown.
''' </summary>
Public Class kasaDefteri
    ''' <summary>
    ''' Holds the localized "kasaVirman" text; hesapla compares each entry's note with it, so it
    ''' must be set before hesapla first runs.
    ''' </summary>
    Dim kasa_virman_dil As String

    Private Sub kasaDefteri_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        Dim dal As New DAL
        Dim dil As New Language
        dil.dilSecimi(Me)

        kasa_virman_dil = dil_Sec.MsgBox_Mesaj(Me, "kasaVirman")

        Dim sorgu As String = "SELECT ID, ADI FROM KASA"
        dal.combo_Doldur(sorgu, kasalar)

        dal.combo_Doldur("SELECT ID,AD AS ADI FROM ODEMETIPLARI WHERE CARIHESAPTAGOSTER = 1", islemTuru)
        t.Value = Date.Now.Date
        ' On Error Resume Next skips any failing step, so the form still opens even if a query
        ' fails.
        hesapla()
        Err.Clear()
    End Sub
    ''' <summary>
    ''' Rows 0–2 are summary rows and entries start at row 3; receipts use columns 0–2 and payments
    ''' columns 3–5, each side with its own row counter. Any error clears the grid and shows the
    ''' message.
    ''' </summary>
    Private Sub hesapla()
        On Error GoTo hata
        Dim dal As New DAL

        Dim dt As New Data.DataTable
        GRD.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        GRD.ColumnHeadersHeight = 40
        GRD.RowTemplate.Height = 30
        GRD.DefaultCellStyle.Font = New Font("Arial", 10, FontStyle.Regular)
        GRD.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)

        GRD.AlternatingRowsDefaultCellStyle.BackColor = Color.Gainsboro

        GRD.Rows.Clear()
        ' Four fixed rows, so index 3 is the first entry row.
        GRD.Rows.Add(4)

        ' Opening balance is the sum of ALACAK minus BORC for this type and cash box before the
        ' day's lower bound (Tarih.ilk).
        Dim sorgu As String = "SELECT SUM(ALACAK-BORC) AS BAKIYE FROM CARIHESAP WHERE (ODEMETIPI = " _
      & islemTuru.SelectedValue & ") AND (KASANO = " & kasalar.SelectedValue & ") AND TARIH < CONVERT(datetime,'" & tarih_cevir(t.Value, Tarih.ilk) & "')"

        GRD.Rows(0).Cells(1).Value = dil_Sec.MsgBox_Mesaj(Me, "tahsilatlartoplami")
        GRD.Rows(1).Cells(1).Value = dil_Sec.MsgBox_Mesaj(Me, "dunkikasamevcudu")
        GRD.Rows(2).Cells(1).Value = dil_Sec.MsgBox_Mesaj(Me, "genelToplam")

        GRD.Rows(0).Cells(4).Value = dil_Sec.MsgBox_Mesaj(Me, "odemelertoplami")
        GRD.Rows(1).Cells(4).Value = dil_Sec.MsgBox_Mesaj(Me, "devredenkasamevcudu")


        GRD.Rows(1).Cells(2).Value = _yuvarla(dal.Degerver(sorgu))

        GRD.Rows(2).DefaultCellStyle.BackColor = Color.Red
        GRD.Rows(2).DefaultCellStyle.ForeColor = Color.White
        GRD.Rows(2).DefaultCellStyle.Font = New Font("Arial", 10, FontStyle.Bold)

        ' Picks entries between the day's lower (ilk) and upper (son) bounds from tarih_cevir.
        sorgu = "SELECT CARI.ADI,CARIHESAP.BORC,CARIHESAP.ALACAK,ISNULL(NOTU,'') AS NOTU FROM CARIHESAP INNER JOIN CARI ON CARIHESAP.CARIID = CARI.ID " _
                 & "WHERE (CARIHESAP.ODEMETIPI = " & islemTuru.SelectedValue & ")" _
                 & " And CARIHESAP.KASANO = " & kasalar.SelectedValue _
                 & " AND CARIHESAP.TARIH >= CONVERT(datetime,'" & tarih_cevir(t.Value, Tarih.ilk) & "')" _
        & " and CARIHESAP.TARIH < CONVERT(datetime,'" & tarih_cevir(t.Value, Tarih.son) & "')"

        dt = dal.data_table(sorgu, "Tablo")

        Dim satir As Integer = 3
        Dim satir2 As Integer = 3

        Dim girisToplam As Double = 0, cikisToplam As Double = 0, cariadi As String = ""

        For a As Integer = 0 To dt.Rows.Count - 1

            ' One row is added per fetched entry, so with n entries the grid has 4+n rows and
            ' neither side can run past the last one.
            GRD.Rows.Add(1)
            ' Transfer entries show their note instead of the account name.
            If Not dt.Rows(a)("NOTU").ToString.Trim = kasa_virman_dil.ToString.Trim Then
                cariadi = dt.Rows(a)("ADI")
            Else
                cariadi = dt.Rows(a)("NOTU")
            End If
            ' A nonzero ALACAK puts the row on the receipt side even if BORC is also nonzero; a
            ' row with both at zero lands on neither side but still adds an empty grid row.
            If Not dt.Rows(a)("ALACAK") = 0 Then

                ' Sequence number: the entry at row 3 shows 1.
                GRD.Rows(satir).Cells(0).Value = (satir - 2)

                GRD.Rows(satir).Cells(1).Value = cariadi

                GRD.Rows(satir).Cells(2).Value = dt.Rows(a)("ALACAK")

                girisToplam = girisToplam + dt.Rows(a)("ALACAK")
                satir = satir + 1
            ElseIf Not dt.Rows(a)("BORC") = 0 Then

                GRD.Rows(satir2).Cells(3).Value = (satir2 - 2)

                GRD.Rows(satir2).Cells(4).Value = cariadi

                GRD.Rows(satir2).Cells(5).Value = dt.Rows(a)("BORC")

                cikisToplam = cikisToplam + dt.Rows(a)("BORC")

                satir2 = satir2 + 1
            End If
        Next

        ' An empty opening balance is turned into 0 so the CDbl conversions below don't fail.
        If GRD.Rows(1).Cells(2).Value.ToString = "" Then
            GRD.Rows(1).Cells(2).Value = 0
        End If

        GRD.Rows(0).Cells(2).Value = girisToplam ' icerdeki kasa top

        GRD.Rows(0).Cells(5).Value = cikisToplam 'disardaki kasa top

        ' Example: opening 100 and receipts 50 give a grand total of 150; with payments of 30, row
        ' 1 column 5 shows 120 carried forward.
        GRD.Rows(2).Cells(2).Value = (CDbl(GRD.Rows(1).Cells(2).Value.ToString) + girisToplam) 'genueltoplam


        GRD.Rows(1).Cells(5).Value = (CDbl(GRD.Rows(2).Cells(2).Value.ToString) - cikisToplam)

        ' The number of decimals shown follows _YUVARLAMASAYISI_.
        GRD.Columns(2).DefaultCellStyle.Format = "N" & _YUVARLAMASAYISI_
        GRD.Columns(5).DefaultCellStyle.Format = "N" & _YUVARLAMASAYISI_


        Dim fontbuyuk As New Font("Arial", 16, FontStyle.Bold)

        Dim fontkucuk As New Font("Arial", 10, FontStyle.Bold)


        GRD.Rows(1).Cells(5).Style.Font = fontbuyuk

        GRD.Rows(1).Cells(4).Style.Font = fontkucuk

        GRD.ReadOnly = True

        grd_boy_ayarla(GRD)

        Err.Clear()
        Exit Sub
hata:
        GRD.Rows.Clear()
        MsgBox(Err.Description, MsgBoxStyle.Critical)
        Err.Clear()
    End Sub
    Private Sub raporla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles raporla.Click

        hesapla()
    End Sub
    Private Sub virman_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles virman.Click
        ' The dialog receives the current cash box, and the grid is rebuilt after it closes so any
        ' new transfer appears.
        Using kasaVirmani
            kasaVirmani.secilikasa = kasalar.SelectedValue
            kasaVirmani.ShowDialog()
            hesapla()
        End Using
    End Sub

    Private Sub islemTuru_DropDownClosed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles islemTuru.DropDownClosed
        On Error Resume Next
        ' Only payment type 2 allows a transfer.
        If islemTuru.SelectedValue = 2 Then
            virman.Enabled = True
        Else
            virman.Enabled = False
        End If
        Err.Clear()
    End Sub

    ''' <summary>
    ''' Repeats the DropDownClosed check so the button also follows selection changes made without
    ''' the dropdown.
    ''' </summary>
    Private Sub islemTuru_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles islemTuru.SelectedValueChanged
        On Error Resume Next
        If islemTuru.SelectedValue = 2 Then
            virman.Enabled = True
        Else
            virman.Enabled = False
        End If
        Err.Clear()
    End Sub

    Private Sub kasalar_DropDownClosed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles kasalar.DropDownClosed
        On Error Resume Next
        ' Changing the cash box recalculates at once; changing the payment type does not, and
        ' waits for the Rapor button.
        hesapla()
        Err.Clear()
    End Sub

    Private Sub kapat_Click_1(sender As System.Object, e As System.EventArgs) Handles kapat.Click
        Me.Close()
    End Sub

    Private Sub excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles excel.Click
        Dim aktarim As New excel
        ' The name passed is the ledger button's text with its spaces removed.
        aktarim.aktar(GRD, kasadefteribtn.Text.Trim.Replace(" ", ""), Me.excel)
    End Sub
End Class
