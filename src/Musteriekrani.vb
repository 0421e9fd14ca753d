' A customer-facing window that cycles through the picture files in the "reklam" folder under
' resim_yolu, showing one per tick of Timer1, which starts on load. bilgi_al splits a text over
' two label lines.
Imports System.IO

Public Class musteriekrani

    ''' <summary>
    ''' Index into the file list of the next picture to show.
    ''' </summary>
    Dim resim_sira As Integer = 0

    Private Sub musteriekrani_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Timer1.Start()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Dim resimdizi(5000) As String
        resimdizi = Directory.GetFiles(resim_yolu & "reklam")
        ' With no picture in the folder there is nothing to show (indexing the empty list would end the program).
        If resimdizi.Length = 0 Then Exit Sub
        ' Resets the index when files have been removed since the last tick.
        If resim_sira > UBound(resimdizi) Then resim_sira = 0

        resim.ImageAlign = ContentAlignment.MiddleCenter

        Dim eski_resim As Image = resim.Image
        resim.Image = Image.FromFile(resimdizi(resim_sira))
        ' The previous image is disposed only after the new one is shown, so the label never holds
        ' a disposed image.
        If eski_resim IsNot Nothing Then eski_resim.Dispose()

        resim_sira = resim_sira + 1


        If resim_sira > UBound(resimdizi) Then
            resim_sira = 0
        End If

    End Sub

    Public Sub bilgi_al(ByVal deger As String)

        ' Mid is 1-based: a 30-character text puts characters 1–20 on satir1 and 21–30 on satir2,
        ' and anything past 40 is dropped.
        satir1.Text = Mid(deger, 1, 20)
        satir2.Text = Mid(deger, 21, 20)
    End Sub
End Class
