''' <summary>
''' Staff login and lock screen. The password is checked here first, because personel_Bul reports
''' no failure and closes this form whatever it finds.
''' </summary>
Public Class sifre
    ' Set only once a password has matched, so the screen cannot be closed without one.
    Private girisYapildi As Boolean = False

    Private Sub sifre_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dil As New Language
        dil.dilSecimi(Me)
    End Sub

    Private Sub sifre_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        ' The waiter screens show the same instance again after each close, so every showing
        ' starts locked and empty.
        If Me.Visible Then
            girisYapildi = False
            sifreText.Text = ""
            Me.ActiveControl = sifreText
        End If
    End Sub

    Private Sub okbtn_Click(sender As Object, e As EventArgs) Handles okbtn.Click
        On Error Resume Next
        If sifre_dogrumu(sifreText.Text.Trim) Then
            girisYapildi = True
            personel_Sifre = sifreText.Text.Trim
            ' personel_Bul loads the user's rights and closes this form.
            personel_Bul()
        Else
            sifreText.Text = ""
            Using OtomatikMesaj
                OtomatikMesaj.ekran_mesaji = "yanlisdegergirdiniz"
                OtomatikMesaj.ShowDialog()
            End Using
            Me.ActiveControl = sifreText
        End If
        If Err.Number <> 0 Then
            Dim hata As New Errorr
            hata.WriteLog(Me.Name & "_giris" & Err.Description, "")
        End If
        Err.Clear()
    End Sub

    ''' <summary>
    ''' True when a staff account that may log in (TURU 2, GARSONMU 1) has this password.
    ''' </summary>
    Private Function sifre_dogrumu(ByVal gelen As String) As Boolean
        If gelen = "" Then Return False
        Return Val(New DAL().Degerver("SELECT COUNT(ID) FROM CARI WHERE SIFRESI = @SIFRESI AND TURU = 2 AND GARSONMU = 1", "@SIFRESI", gelen)) > 0
    End Function

    Private Sub sifreText_KeyDown(sender As Object, e As KeyEventArgs) Handles sifreText.KeyDown
        ' Enter confirms, as the touch button does.
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            okbtn.PerformClick()
        End If
    End Sub

    Private Sub sifre_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing AndAlso Not girisYapildi Then e.Cancel = True
    End Sub
End Class
