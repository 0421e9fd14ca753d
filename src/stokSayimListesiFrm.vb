''' <summary>
''' Shows one grid row per STOKSAYIM sheet with TIP 1, giving its location name, date and location
''' ID. Clicking sec copies the current row's sheet ID, date and location ID into the public fields
''' and closes the form, so the caller reads those fields afterwards.
''' </summary>
Public Class stokSayimListesiFrm
    Public ID As Integer
    Public sayim_Lokasyon As Integer
    Public sayim_tarihi As String

    Private Sub stokSayimListesi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        On Error Resume Next
        Dim serverDal As New DAL
        Dim sorgu As String = ""

        Dim _Language As New Language
        Me.Top = 62

        ' The SELECT order (ADI, FISID, TARIH, LOKASYON.ID) fixes the column indices that
        ' sec_Click reads, so reordering it breaks selection.
        sorgu = "SELECT LOKASYON.ADI,STOKSAYIM.FISID,BASLIK.TARIH,LOKASYON.ID FROM LOKASYON LEFT OUTER JOIN BASLIK ON LOKASYON.ID = BASLIK.LOKASYONID RIGHT OUTER JOIN STOKSAYIM ON BASLIK.ID = STOKSAYIM.FISID WHERE STOKSAYIM.TIP =1 GROUP BY STOKSAYIM.FISID, BASLIK.TARIH, LOKASYON.ADI,LOKASYON.ID"
        serverDal.data_Grid_doldur(sorgu, "SAYIM", liste, False)

        liste.ReadOnly = False
        liste.Columns("ID").Visible = False

        genleDegiskenler.grd_boy_ayarla(liste)
        _Language.dilSecimi(Me)
        Err.Clear()
    End Sub

    Private Sub sec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sec.Click

        On Error Resume Next
        Dim satir As Integer = liste.CurrentCell.RowIndex

        ' Indices 1, 2 and 3 are FISID, TARIH and LOKASYON.ID.
        Me.ID = CInt(liste.Item(1, satir).Value)
        Me.sayim_tarihi = CStr(liste.Item(2, satir).Value)
        Me.sayim_Lokasyon = CInt(liste.Item(3, satir).Value)

        Me.Close()
        Err.Clear()
    End Sub

    Private Sub vazgec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles vazgec.Click
        ' Closing here leaves the public fields unset, and ID stays 0 on a fresh form.
        Me.Close()
    End Sub
End Class
