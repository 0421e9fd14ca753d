''' <summary>
''' Shows up to five rows of values when the form loads, taking them from one delimited string
''' returned by dovizkurlari.KUR_VER. The form is first passed to dil.dilSecimi, then the string is
''' split into records and each record into three fields for the K, A and S labels. Any error is
''' logged once after the loop, and the kapat button closes the form.
''' </summary>
Public Class doviz


    Private Sub doviz_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Each failing statement, such as reading a record with fewer than three fields, is
        ' skipped and the loop carries on.
        On Error Resume Next
        Dim X As New DAL
        Dim dil As New Language
        dil.dilSecimi(Me)
        Dim veri As String
        Dim dizi(), dizi1() As String

        Dim Kapi As New dovizkurlari
        veri = Kapi.KUR_VER

        dizi = Split(veri, "%%%-%%%")

        ' For example, "a***-***b***-***c" as the first record sets K1=a, A1=b and S1=c. Records
        ' past the fifth match no Case and are ignored.
        For A = 0 To dizi.Count - 1
            dizi1 = Split(dizi(A), "***-***")
            Select Case A
                Case 0
                    K1.Text = dizi1(0)
                    A1.Text = dizi1(1)
                    S1.Text = dizi1(2)
                Case 1
                    K2.Text = dizi1(0)
                    A2.Text = dizi1(1)
                    S2.Text = dizi1(2)
                Case 2
                    K3.Text = dizi1(0)
                    A3.Text = dizi1(1)
                    S3.Text = dizi1(2)
                Case 3
                    K4.Text = dizi1(0)
                    A4.Text = dizi1(1)
                    S4.Text = dizi1(2)
                Case 4
                    K5.Text = dizi1(0)
                    A5.Text = dizi1(1)
                    S5.Text = dizi1(2)

            End Select
        Next
        ' Only the error still held in Err is logged, with the form name prefixed.
        If Err.Number <> 0 Then
            Dim hata As New Errorr
            hata.WriteLog(Me.Name & "doviz.load" & Err.Description, "")
        End If
        Err.Clear()

    End Sub

    Private Sub kapat_Click(sender As System.Object, e As System.EventArgs) Handles kapat.Click
        Me.Close()
    End Sub
End Class
