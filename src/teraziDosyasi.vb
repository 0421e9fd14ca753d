''' <summary>
''' Builds a product file for a scale from stock barcodes, in one of two line formats chosen by the
''' teraziadi combo. Changing the selection sets yol to a fixed path for that format. olustur runs
''' dibal for index 0 or CasLPI for index 1. Both delete the old file, read barcodes that are seven
''' characters long and start with 24, 25, 27, 28 or 29, and pass one line per row to
''' dosya.terazi_dosya. They then close the shared reader rs and show a message.
''' </summary>
Public Class teraziDosyasi
    Dim rs As SqlClient.SqlDataReader
    Private Sub dibal()
        Dim db As New DAL
        Dim dosya As New dosya
        Dim aciklamas() As String
        Dim fiyat As Double = 0
        Dim teransatir As String = ""

        ' Removes any earlier export at this path before the new rows are written.
        If My.Computer.FileSystem.FileExists(yol.Text) Then My.Computer.FileSystem.DeleteFile(yol.Text)
        ' The price column comes from personel_fiyat_ADI. The left join with ISNULL gives an empty
        ' description for stock that has none.
        Dim sqlt As String = "SELECT STOK.ADI,STOKBARKOD.BARKOD,STOKBARKOD." & personel_fiyat_ADI & " AS FIYAT,STOK.KULLANIMSURESI, ISNULL(STOKACIKLAMA.ACIKLAMA, '') AS ACIKLAMA FROM STOK INNER JOIN STOKBARKOD ON dbo.STOK.ID = STOKBARKOD.STOKID LEFT OUTER JOIN STOKACIKLAMA ON STOK.ID = STOKACIKLAMA.STOKID WHERE LEN(STOKBARKOD.BARKOD) = 7 AND  (SUBSTRING(STOKBARKOD.BARKOD, 1, 2) IN ('24', '25', '27', '28', '29'))"
        rs = db.data_redaer(sqlt)

        If rs.HasRows Then
            Do While rs.Read()
                ' Price goes through _yuvarla and is then scaled by 100, so a result of 12.5 is
                ' written as 1250.
                fiyat = _yuvarla(rs("FIYAT")) * 100
                ' Splits on CRLF, CR or LF. An empty description still gives one empty element, so
                ' one blank field is appended.
                aciklamas = rs("ACIKLAMA").ToString().Split(New String() {vbCrLf, vbCr, vbLf}, StringSplitOptions.None)
                ' Fields are the full barcode, the name cut or padded to 25, barcode characters 3
                ' to 7, "0", the price zero-padded to 9, and "0100701". For example, barcode
                ' 2712345 at 1250 gives "2712345", the name, "12345", "0", "000001250", "0100701".
                teransatir = rs("BARKOD") & Mid(rs("ADI"), 1, 25).PadRight(25, CChar(" ")) & Mid(rs("BARKOD"), 3, 5).PadLeft(4, CChar("0")) & "0" & CStr(fiyat).PadLeft(9, CChar("0")) & "0100701"
                'aciklama ilave ediliyor
                For i As Integer = 0 To aciklamas.Length - 1
                    ' Each description line is cut to 24 characters and right-aligned in a 24-wide
                    ' field.
                    teransatir = teransatir + " " + Mid(aciklamas(i), 1, 24).PadLeft(24, CChar(" "))
                Next
                teransatir = teransatir + " " + rs("BARKOD").ToString.PadLeft(5, CChar(" "))
                dosya.terazi_dosya(yol.Text, teransatir)
            Loop
        End If
        rs.Close()
        Using OtomatikMesaj
            OtomatikMesaj.ekran_mesaji = "islemtamamlandi"
            OtomatikMesaj.ShowDialog()
        End Using
    End Sub

    Private Sub CasLPI()
        ' Any error jumps to hataYakala, which logs it, closes the reader and shows the error
        ' message.
        On Error GoTo hataYakala
        Dim db As New DAL
        Dim dosya As New dosya
        Dim aciklamas() As String
        Dim fiyat As Double = 0
        Dim teransatir As String = ""
        Dim sayac As Integer = 0
        If My.Computer.FileSystem.FileExists(yol.Text) Then My.Computer.FileSystem.DeleteFile(yol.Text)
        Dim sqlt As String = "SELECT STOK.ADI,STOKBARKOD.BARKOD,STOKBARKOD." & personel_fiyat_ADI & " AS FIYAT,STOK.KULLANIMSURESI, ISNULL(STOKACIKLAMA.ACIKLAMA, '') AS ACIKLAMA FROM STOK INNER JOIN STOKBARKOD ON dbo.STOK.ID = STOKBARKOD.STOKID LEFT OUTER JOIN STOKACIKLAMA ON STOK.ID = STOKACIKLAMA.STOKID WHERE LEN(STOKBARKOD.BARKOD) = 7 AND  (SUBSTRING(STOKBARKOD.BARKOD, 1, 2) IN ('24', '25', '27', '28', '29'))"
        rs = db.data_redaer(sqlt)

        If rs.HasRows Then
            Do While rs.Read()
                ' Rows are numbered from 1 and padded to four digits, so 1 becomes 0001.
                sayac += 1
                fiyat = _yuvarla(rs("FIYAT")) * 100
                aciklamas = rs("ACIKLAMA").ToString().Split(CChar(vbCrLf))
                teransatir = ""
                ' The fields are tab-separated: counter, name twice, price right-aligned in 10,
                ' the first two characters of KULLANIMSURESI, a fixed 0, and barcode digits 3 to 7
                ' and 1 to 2 as integers. For example, 2700123 gives 123 and 27, because leading
                ' zeros are dropped.
                teransatir = sayac.ToString.PadLeft(4, CChar("0")) & teransatir & vbTab & Mid(rs("ADI"), 1, 25).PadRight(25, CChar(" ")) & vbTab & Mid(rs("ADI"), 1, 25).PadRight(25, CChar(" ")) & vbTab & _
                CStr(fiyat).PadLeft(10, CChar(" ")) & vbTab & Mid(rs("KULLANIMSURESI"), 1, 2).PadLeft(3, CChar(" ")) & vbTab & "  0" & vbTab & "  " & CInt(Mid(rs("BARKOD").ToString, 3, 5).ToString) & vbTab & CInt(Mid(rs("BARKOD").ToString, 1, 2).ToString) & vbTab & "0000" & vbTab
                dosya.terazi_dosya(yol.Text, teransatir)
            Loop
        End If
        rs.Close()
        Using OtomatikMesaj
            OtomatikMesaj.ekran_mesaji = "islemtamamlandi"
            OtomatikMesaj.ShowDialog()
        End Using
        Exit Sub
hataYakala:
        Dim hata As New Errorr
        hata.WriteLog(Me.Name & "_CasLPI" & Err.Description, "")
        ' rs may be Nothing or already closed, depending on where the error happened.
        If rs IsNot Nothing AndAlso Not rs.IsClosed Then rs.Close()
        Using OtomatikMesaj
            OtomatikMesaj.ekran_mesaji = "hataolustu"
            OtomatikMesaj.ShowDialog()
        End Using
    End Sub

    Private Sub teraziDosya_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim db As New DAL
        Dim fg As New Language

        fg.dilSecimi(Me)
        Me.Top = 62
        ' Setting index 0 raises SelectedIndexChanged, so yol starts at the first format's path.
        teraziadi.SelectedIndex = 0
    End Sub

    Private Sub kapat_Click_1(sender As Object, e As EventArgs) Handles kapat.Click
        Me.Close()
    End Sub

    Private Sub listeyaz_Click(sender As Object, e As EventArgs) Handles listeyaz.Click
        ' Errors from the report preview are logged below instead of being raised.
        On Error Resume Next
        Dim db As New DAL
        Dim Fr As New fastreportCLS
        Fr.terazi_Liste(fastreportCLS.islem.onizle)
        If Err.Number Then
            Dim hata As New Errorr
            hata.WriteLog(Me.Name & "_yaz" & Err.Description, "")
        End If
        Err.Clear()
    End Sub

    Private Sub olustur_Click(sender As Object, e As EventArgs) Handles olustur.Click
        ' Any other index writes nothing.
        Select Case teraziadi.SelectedIndex
            Case 0 : dibal()
            Case 1 : CasLPI()
        End Select
    End Sub


    Private Sub dosyasec()
        If teraziadi.SelectedIndex = 0 Then
            yol.Text = IO.Path.GetFullPath("C:\Aktar\terazi.txt")
        ElseIf teraziadi.SelectedIndex = 1 Then
            yol.Text = IO.Path.GetFullPath("C:\Aktar\terazi.plu")
        End If
    End Sub
    Private Sub teraziadi_DropDownClosed(sender As Object, e As EventArgs) Handles teraziadi.DropDownClosed
        dosyasec()
    End Sub

    Private Sub teraziadi_SelectedIndexChanged(sender As Object, e As EventArgs) Handles teraziadi.SelectedIndexChanged
        dosyasec()
    End Sub
End Class
