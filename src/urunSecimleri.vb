''' <summary>
''' Lists rows from a data reader that the caller must assign to rs before showing the form; picking
''' a line returns its text in deger with OK, and cancelling returns Cancel.
''' </summary>
Public Class urunSecimleri
    Public rs As SqlClient.SqlDataReader
    Public deger As String = ""
    Private Sub urunSecimleri_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim veriErisim As New DAL
        Dim dil As New Language
        dil.dilSecimi(Me)

        Dim fyt As Double = 0.0
        Dim itm As New ListViewItem
        deger = ""
        Me.Location = New Point(80, 120)
        ' Reads rs to its end, so the same reader cannot fill the list again.
        While rs.Read
            ' Every line ends in "~" plus the barcode, and rows priced above zero also show the
            ' _yuvarla result in braces.
            If rs("FIYAT").ToString > 0.0 Then
                notlar.Items.Add(rs("ADI").ToString & "{" & _yuvarla(rs("FIYAT")).ToString & "}                                                                     ~" & rs("BARKOD").ToString)
            Else
                notlar.Items.Add(rs("ADI").ToString & "                                                                                                             ~" & rs("BARKOD").ToString)
            End If
        End While

    End Sub

    Private Sub vazgec_Click(sender As Object, e As EventArgs) Handles vazgec.Click
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    Private Sub sec_Click(sender As Object, e As EventArgs) Handles sec.Click
        On Error Resume Next
        ' With nothing selected this call fails and the error is skipped, so deger stays empty and
        ' OK is still returned.
        deger = notlar.SelectedItem.ToString
        DialogResult = System.Windows.Forms.DialogResult.OK
        Close()
        Err.Clear()
    End Sub

End Class
