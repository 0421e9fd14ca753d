''' <summary>
''' A notice that closes itself. On load it applies dil_Sec.dilSecimi, passes the text already in
''' the mesaj label through MsgBox_Mesaj, and appends the shared ek_hata_mesaji (also passed through
''' MsgBox_Mesaj) and then ek_masaj (as given), each on a new line. It beeps unless SES was set to
''' False, then enables Timer1, so the properties must be set before the form loads. The first tick
''' stops the timer, waits 1 second, or 1.5 seconds when ek_hata_mesaji is not empty, then closes
''' and disposes the form. Clicking the label closes it at once. Closing clears ek_hata_mesaji for
''' later notices.
''' </summary>
Public Class OtomatikMesaj

    Dim ekmesaj As String = ""

    Public Property ekran_mesaji() As Object
        Get
            Return mesaj.Text
        End Get
        Set(ByVal value As Object)
            mesaj.Text = value
        End Set
    End Property

    Public Property ek_masaj() As Object
        Get
            Return ekmesaj
        End Get
        Set(ByVal value As Object)
            ekmesaj = value
        End Set
    End Property

    Dim ses_ver As Boolean = True
    Public Property SES() As Object
        Get
            Return ses_ver
        End Get
        Set(ByVal value As Object)
            ses_ver = value
        End Set
    End Property

    Private Sub OtomatikMesaj_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ek_hata_mesaji = ""
    End Sub

    Private Sub OtomatikMesaj_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        dil_Sec.dilSecimi(Me)

        mesaj.Text = dil_Sec.MsgBox_Mesaj(Me, mesaj.Text)


        If ek_hata_mesaji <> "" Then
            mesaj.Text &= vbCrLf & dil_Sec.MsgBox_Mesaj(Me, ek_hata_mesaji)
        End If

        If ekmesaj <> "" Then
            mesaj.Text &= vbCrLf & ekmesaj
        End If

        If ses_ver Then
            Beep()
        End If

        Timer1.Enabled = True

    End Sub

    Private Async Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False

        If ek_hata_mesaji = "" Then

            Await Threading.Tasks.Task.Delay(1000)
        Else
            Await Threading.Tasks.Task.Delay(1500)
        End If

        Application.DoEvents()
        Me.Close()
        Me.Dispose()

    End Sub
    Private Sub mesaj_Click(sender As Object, e As EventArgs) Handles mesaj.Click
        Me.Close()
    End Sub
End Class
