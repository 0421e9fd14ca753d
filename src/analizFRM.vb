' Builds a financial summary in a grid and a pie chart. Stock value, receivables, bank, cash and
' payables each come from one SQL query through DAL. The four asset cells are summed, the payable
' is subtracted, and the result rows are coloured by sign. The asset total and the payable are
' then written as the only two rows of LOCALTEMP, and that table is bound to the pie chart. The
' report is built on load and again on each click of raporla.
Imports System.Windows.Forms.DataVisualization.Charting
Public Class analizFRM
    Dim Dt1 As DataTable
    Private Sub raporla_Click(sender As Object, e As EventArgs) Handles raporla.Click
        rapor()
    End Sub
    Private Sub rapor()
        On Error Resume Next
        Dim data As New DAL

        grd.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        grd.ColumnHeadersHeight = 40
        grd.RowTemplate.Height = 30
        grd.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        grd.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)

        grd.Rows.Clear()
        ' Six rows are created, indexes 0 to 5. Columns 0 and 1 hold the asset labels and amounts.
        ' Columns 2 and 3 hold the payable side, which appears only in rows 1 and 5.
        grd.Rows.Add(6)

        Dim str As String = "SELECT SUM(STOKMIKTAR.MIKTAR * STOKBARKOD.ALISFIYATI) AS ALISAGORE FROM STOKMIKTAR RIGHT OUTER JOIN STOK INNER JOIN STOKBARKOD ON STOK.ID = STOKBARKOD.STOKID ON STOKMIKTAR.BARKOD = STOKBARKOD.BARKOD"

        grd.Rows(0).Cells(0).Value = dil_Sec.MsgBox_Mesaj(Me, "stokmevcudu")
        grd.Rows(0).Cells(1).Value = _yuvarla(data.Degerver(str))

        str = "SELECT SUM(ALACAK) AS ALACAK FROM BORCLUCARILER"
        grd.Rows(1).Cells(0).Value = dil_Sec.MsgBox_Mesaj(Me, "carilerdenalacaklar")
        grd.Rows(1).Cells(1).Value = _yuvarla(data.Degerver(str))

        str = "SELECT ALACAK FROM BANKAMEVCUDU"
        grd.Rows(2).Cells(0).Value = dil_Sec.MsgBox_Mesaj(Me, "bankamevcudu")
        grd.Rows(2).Cells(1).Value = _yuvarla(data.Degerver(str))

        str = "SELECT SUM(ALACAK - BORC) AS BAKIYE FROM CARIHESAP WHERE ODEMETIPI = 2"
        grd.Rows(3).Cells(0).Value = dil_Sec.MsgBox_Mesaj(Me, "kasamevcudu")
        grd.Rows(3).Cells(1).Value = _yuvarla(data.Degerver(str))

        ' The summed ALACAK is negated. Its label and value go beside receivables in row 1,
        ' columns 2 and 3, not in a row of their own.
        str = "SELECT SUM(ALACAK*-1) AS ALACAK FROM ALACAKLICARILER"
        grd.Rows(1).Cells(2).Value = dil_Sec.MsgBox_Mesaj(Me, "carilereborclar")
        grd.Rows(1).Cells(3).Value = _yuvarla(data.Degerver(str))


        ' An empty asset cell counts as 0 in the total.
        Dim toplam As Double = hucreDegeri(grd.Rows(0).Cells(1).Value) + hucreDegeri(grd.Rows(1).Cells(1).Value) + hucreDegeri(grd.Rows(2).Cells(1).Value) + hucreDegeri(grd.Rows(3).Cells(1).Value)

        grd.Rows(4).Cells(0).Value = dil_Sec.MsgBox_Mesaj(Me, "toplam")
        grd.Rows(4).Cells(1).Value = _yuvarla(CStr(toplam))


        ' The payable is read back from its grid cell, so the net figure uses the value the grid
        ' shows. For example, a total of 1500 and a payable of 400 put 1100 in row 5.
        Dim pasif As Double = CDbl(_yuvarla(grd.Rows(1).Cells(3).Value.ToString))
        grd.Rows(5).Cells(3).Value = pasif
        grd.Rows(5).Cells(0).Value = dil_Sec.MsgBox_Mesaj(Me, "mevcut")
        grd.Rows(5).Cells(1).Value = toplam - pasif

        grd.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        grd.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        grd.ReadOnly = True
        grd.Rows(4).DefaultCellStyle.BackColor = Color.Red
        grd.Rows(4).DefaultCellStyle.ForeColor = Color.White
        ' A net of exactly zero takes the red branch, the same as a negative net.
        If toplam - pasif > 0 Then
            grd.Rows(5).DefaultCellStyle.BackColor = Color.Green
            grd.Rows(5).DefaultCellStyle.ForeColor = Color.White
        Else
            grd.Rows(5).DefaultCellStyle.BackColor = Color.Red
            grd.Rows(5).DefaultCellStyle.ForeColor = Color.White
        End If
        Dim hata As Errorr
        grd_boy_ayarla(grd)

        ' The table is emptied first, so the chart shows only this run's two rows.
        str = "DELETE FROM LOCALTEMP"
        data.kaydet_Satir(str)

        ' Apostrophes in the label are doubled so the text stays inside the SQL string literal.
        ' The invariant culture writes the amount with a '.' decimal separator, whatever the UI
        ' culture is.
        str = "insert into LOCALTEMP values ('" & Replace(dil_Sec.MsgBox_Mesaj(Me, "aktifler"), "'", "''") & "'," & toplam.ToString(Globalization.CultureInfo.InvariantCulture) & ")"
        data.kaydet_Satir(str)

        str = "insert into LOCALTEMP values ('" & Replace(dil_Sec.MsgBox_Mesaj(Me, "pasifler"), "'", "''") & "'," & pasif.ToString(Globalization.CultureInfo.InvariantCulture) & ")"
        data.kaydet_Satir(str)

        str = "SELECT * FROM LOCALTEMP"
        Dt1 = data.data_table(str, "GRF")

        Chart2.Series.Clear()
        Chart2.Series.Add("Series2")

        Chart2.DataSource = Dt1
        Dim ser As Series = Chart2.Series("Series2")
        Dim carea As ChartArea = Chart2.ChartAreas(0)
        ser.ChartType = DataVisualization.Charting.SeriesChartType.Pie
        ser.Font = New Font("Arial", 8, FontStyle.Bold)
        ser.LabelForeColor = Color.Red
        carea.BackColor = Chart2.BackColor
        ' After the rename, the series is looked up by the new name, so the lookups below use
        ' ser.Name.
        ser.Name = dil_Sec.MsgBox_Mesaj(Me, "odemetipleri")


        ' AD supplies the slice names and TUTAR the slice sizes from the bound LOCALTEMP rows.
        Chart2.Series(ser.Name).XValueMember = "AD"
        Chart2.Series(ser.Name).YValueMembers = "TUTAR"
        Chart2.Series(ser.Name).AxisLabel = "AD"
        Chart2.Series(ser.Name)("PieLabelStyle") = "Outside"

        Chart2.ChartAreas(0).Area3DStyle.Enable3D = True

        Chart2.Series(0).Label = "(#PERCENT)" + vbCrLf + " #VALX"

        ' Execution continues past each failure, and Err keeps the most recent one, so a run
        ' writes at most one log entry.
        If Err.Number <> 0 Then
            hata = New Errorr
            hata.WriteLog("Analiz Rapor " & Err.Description, "")
        End If
        Err.Clear()
    End Sub

    ''' <summary>
    ''' A null, empty or whitespace cell gives 0. Any other text is converted with CDbl under the
    ''' current culture.
    ''' </summary>
    Private Function hucreDegeri(deger As Object) As Double
        Dim s As String = Convert.ToString(deger)
        If String.IsNullOrWhiteSpace(s) Then Return 0
        Return CDbl(s)
    End Function

    Private Sub analizFRM_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim lang As New Language
        ' The report is built before dilSecimi runs on the form.
        rapor()
        lang.dilSecimi(Me)
    End Sub

    Private Sub kapat_Click_1(sender As Object, e As EventArgs) Handles kapat.Click
        Me.Close()
    End Sub

    Private Sub excel_Click(sender As Object, e As EventArgs) Handles excel.Click
        Dim ac As New excel
        ' The export name is analiz's text with all spaces removed, so "Analiz Rapor" becomes
        ' "AnalizRapor".
        ac.aktar(grd, analiz.Text.Trim.Replace(" ", ""), Me.excel)
    End Sub

End Class
