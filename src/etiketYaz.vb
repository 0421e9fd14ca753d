''' <summary>
''' Prints labels for a list of barcodes through fastreportCLS.etiket. The label type combo's index
''' is the report number etiket expects (0 raf.frx … 5 vizyon4.frx).
''' </summary>
Public Class etiketYaz
    ' Barcode put on the list when the form opens (the stock card passes its first barcode).
    Public ilk_yazilacak As String = ""

    Private Sub etiketYaz_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        Dim dil As New Language
        dil.dilSecimi(Me)
        If d_etiketturu.Items.Count > 0 Then d_etiketturu.SelectedIndex = 0
        liste.Items.Clear()
        If ilk_yazilacak & "" <> "" Then barkod_ekle(ilk_yazilacak)
        Me.ActiveControl = barkodText
        If Err.Number <> 0 Then
            Dim hata As New Errorr
            hata.WriteLog(Me.Name & "_load" & Err.Description, "")
        End If
        Err.Clear()
    End Sub

    ''' <summary>
    ''' Adds a barcode once, and only when ETIKET has a row for it; otherwise tells the user.
    ''' </summary>
    Private Sub barkod_ekle(ByVal gelen As String)
        gelen = gelen.Trim
        If gelen = "" Then Exit Sub
        If liste.Items.Contains(gelen) Then Exit Sub
        If Val(New DAL().Degerver("SELECT COUNT(BARKOD) FROM ETIKET WHERE BARKOD = @BARKOD", "@BARKOD", gelen)) > 0 Then
            liste.Items.Add(gelen)
        Else
            Using OtomatikMesaj
                OtomatikMesaj.ekran_mesaji = "urunsistemekayitlidegil"
                OtomatikMesaj.ShowDialog()
            End Using
        End If
    End Sub

    Private Sub ekle_Click(sender As Object, e As EventArgs) Handles ekle.Click
        barkod_ekle(barkodText.Text)
        barkodText.Text = ""
        Me.ActiveControl = barkodText
    End Sub

    Private Sub barkodText_KeyDown(sender As Object, e As KeyEventArgs) Handles barkodText.KeyDown
        ' Scanners end each barcode with Enter.
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            ekle_Click(sender, e)
        End If
    End Sub

    Private Sub sil_Click(sender As Object, e As EventArgs) Handles sil.Click
        If liste.SelectedIndex >= 0 Then liste.Items.RemoveAt(liste.SelectedIndex)
    End Sub

    Private Sub onizle_Click(sender As Object, e As EventArgs) Handles onizle.Click
        etiket_bas(fastreportCLS.islem.onizle)
    End Sub

    Private Sub yaz_Click(sender As Object, e As EventArgs) Handles yaz.Click
        etiket_bas(fastreportCLS.islem.yaz)
    End Sub

    Private Sub etiket_bas(ByVal islemi As fastreportCLS.islem)
        If liste.Items.Count = 0 Then Exit Sub
        Dim barkodlar As New List(Of String)
        For Each b As Object In liste.Items
            barkodlar.Add(b.ToString)
        Next
        Dim tur As Integer = d_etiketturu.SelectedIndex
        If tur < 0 Then tur = 0
        Dim fr As New fastreportCLS
        fr.etiket(barkodlar.ToArray, islemi, tur)
    End Sub

    Private Sub kapat_Click(sender As Object, e As EventArgs) Handles kapat.Click
        Me.Close()
    End Sub
End Class
