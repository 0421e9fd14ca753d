''' <summary>
''' Caller sets rs before showing and reads deger after an OK result.
''' </summary>
Public Class urunNotuSec
    ''' <summary>
    ''' Load reads this reader until it is exhausted but never closes it, so each dialog needs a
    ''' reader positioned before its first row.
    ''' </summary>
    Public rs As SqlClient.SqlDataReader
    Public deger As String = ""
    Private Sub urunNotuSec_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim veriErisim As New DAL
        Dim dil As New Language
        dil.dilSecimi(Me)

        Dim itm As New ListViewItem
        deger = ""
        Me.Location = New Point(80, 120)
        ' Reads rs to its end, so one reader fills one dialog; priced extras show as
        ' "Name{price}".
        While rs.Read
            If rs("EKFIYAT").ToString > 0.0 Then
                notlar.Items.Add(rs("ADI").ToString & "{" & rs("EKFIYAT").ToString & "}")
            Else
                notlar.Items.Add(rs("ADI").ToString)
            End If
        End While
        klavye_yerlestir(eknot)
    End Sub

    Private Sub vazgec_Click(sender As Object, e As EventArgs) Handles vazgec.Click
        ' Cancelling leaves deger empty, because Load and sec_Click both reset it first.
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    Private Sub sec_Click(sender As Object, e As EventArgs) Handles sec.Click
        On Error Resume Next
        Dim itm As New ListViewItem, fyt(3) As String, i As Integer
        Dim barkod As String
        barkod = ""
        deger = ""

        For i = 0 To notlar.SelectedItems.Count - 1 Step 1
            If deger = "" Then
                deger = notlar.SelectedItems(i).ToString
            Else
                deger &= "/*" & notlar.SelectedItems(i).ToString
            End If

        Next
        ' A typed note is trimmed and goes last. A blank or whitespace-only note is skipped. For
        ' example, with nothing selected and "  extra cheese " typed, deger becomes "extra
        ' cheese".
        If eknot.Text.Trim <> "" Then
            If deger = "" Then
                deger = eknot.Text.Trim
            Else
                deger &= "/*" & eknot.Text.Trim
            End If
        End If
        ' OK is returned even when nothing was selected or typed, so deger can be empty after an
        ' OK result.
        DialogResult = System.Windows.Forms.DialogResult.OK
        Close()
        Err.Clear()
    End Sub

End Class
