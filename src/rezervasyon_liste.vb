''' <summary>
''' Lists REZERVASYON rows dated today or later, pivoted so each row has one column per hour 1 to
''' 24, and lets the user open or delete the selected row. Load fills the grid before applying
''' dilSecimi. listele binds the pivot query, hides ID and paints filled hour cells red. The open
''' and delete handlers read REZERVASYONNO from column 0 of the current row, and delete reloads the
''' grid afterwards. Errors are passed over by On Error Resume Next; load and listele log them.
''' </summary>
Public Class rezervasyon_liste

    Private Sub rezervasyon_liste_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        Dim _dil As New Language
        listele()
        _dil.dilSecimi(Me)
        If Err.Number <> 0 Then
            Dim eror As New Errorr
            eror.WriteLog(Me.Name & "_load" & Err.Description, "")
        End If
        Err.Clear()
    End Sub

    Private Sub listele()
        On Error Resume Next

        Dim IslemVt As New DAL
        Dim sonWeekColumn As String = ""

        ' Builds the pivot column list, giving "[1],[2],...,[24],".
        For i As Integer = 1 To 24 Step 1
            sonWeekColumn &= "[" & i & "],"
        Next
        ' Drops the trailing comma, so "[1],[2]," becomes "[1],[2]".
        sonWeekColumn = Mid(sonWeekColumn, 1, Len(sonWeekColumn) - 1)

        Dim strSql As String
        Dim strWeek As String
        Dim sqlstr = "SELECT REZERVASYON.REZERVASYONNO AS ID, REZERVASYON.TARIH,REZERVASYON.KISI,LOKASYON.ADI AS[BOLUM], REZERVASYON.ADI AS [MASAADI], REZERVASYON.TELEFON, REZERVASYON.SAAT,REZERVASYON.MASAID FROM REZERVASYON INNER JOIN LOKASYON ON REZERVASYON.USTID = LOKASYON.ID WHERE REZERVASYON.TARIH >= CONVERT(datetime,'"

        ' The filter keeps rows whose TARIH is on or after today's date, formatted by tarih_cevir.
        strWeek = sqlstr & tarih_cevir(Date.Now.Date, Tarih.tek) & "')"

        'Sorguyu oluşturalım
        strSql = "SELECT * FROM (" & strWeek & ") AS YeniTablo " & _
        "Pivot(sum(MASAID) FOR SAAT IN(" & sonWeekColumn & ")) AS PivotTablosu"
        IslemVt.data_Grid_doldur(strSql, "PivotT", grd)
        grd.ReadOnly = True
        grd.Columns("ID").Visible = False
        grd_boy_ayarla(grd)
        For i As Integer = 0 To grd.Rows.Count - 1
            ' The pivot keeps the six non-pivoted columns ID through TELEFON first, so index 6
            ' onward are the hour columns.
            For j As Integer = 6 To grd.ColumnCount - 1
                ' A filled hour holds summed MASAID values. Empty hours are null, and their
                ' ToString gives "". The value is cleared so only the red colour marks the hour.
                If grd.Rows(i).Cells(j).Value.ToString <> "" Then
                    grd.Rows(i).Cells(j).Value = DBNull.Value
                    grd.Item(j, i).Style.BackColor = Color.Red
                End If
            Next
        Next

        If Err.Number <> 0 Then
            Dim eror As New Errorr
            eror.WriteLog(Me.Name & "_listele" & Err.Description, "")
        End If
        Err.Clear()


    End Sub

    Private Sub secilirezarvasyonuac_Click(sender As Object, e As EventArgs) Handles secilirezarvasyonuac.Click
        On Error Resume Next
        Dim indexx As Integer = 0
        indexx = grd.CurrentCell.RowIndex
        If indexx >= 0 Then
            ' Column 0 is the hidden ID column, which still counts for indexing.
            If IsNumeric(grd.Item(0, indexx).Value) Then
                rezervasyonFrm.rezervasy_NO = grd.Item(0, indexx).Value
                rezervasyonFrm.ShowDialog()
                Me.Close()
            End If
        End If
        Err.Clear()
    End Sub

    Private Sub kapat_Click_1(sender As Object, e As EventArgs) Handles kapat.Click
        Me.Close()
    End Sub

    Private Sub rezervasyoniptal_Click(sender As Object, e As EventArgs) Handles rezervasyoniptal.Click
        On Error Resume Next
        Dim IslemVt As New DAL
        Dim ındx As Integer = grd.CurrentCell.RowIndex
        Dim rz As String = CInt(grd.Item(0, ındx).Value).ToString()
        ' Checking Err first skips the DELETE when reading or converting the row failed, and still
        ' shows the message.
        If Err.Number <> 0 OrElse Not IslemVt.kaydet_Satir("DELETE FROM REZERVASYON WHERE REZERVASYONNO=" & rz) Then
            Using OtomatikMesaj
                OtomatikMesaj.ekran_mesaji = "silinemedi"
                OtomatikMesaj.ShowDialog()
            End Using
        End If
        ' Reloads whether or not the delete succeeded.
        listele()
        Err.Clear()
    End Sub
End Class
