''' <summary>
''' Lists type-2 stock count slips in a grid, with location name, the two slip IDs and the date, one
''' row per distinct combination. Picking a row copies its values into the public fields and closes
''' the form, so the caller reads ID, ID2, sefk_Tarihi and sefk_lokasyonID after the form closes;
''' cancelling closes without changing them.
''' </summary>
Public Class stokdeposefkListesiFRM

    Public ID As Integer ' irsaliye başlık ID sini tutuyor
    Public ID2 As Integer
    Public sefk_lokasyonID As Integer
    Public sefk_Tarihi As String

    Private Sub stokdeposefkListesiFRM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dal As New DAL
        Dim sorgu As String = ""
        Dim dilCevir As New Language

        Me.Top = 62

        ' The right join keeps every STOKSAYIM row even when no BASLIK or LOKASYON matches, so
        ' name, date and location can come back empty.
        sorgu = "SELECT LOKASYON.ADI,STOKSAYIM.FISID,STOKSAYIM.FISID2,BASLIK.TARIH,LOKASYON.ID " & _
        "FROM LOKASYON LEFT OUTER JOIN BASLIK ON LOKASYON.ID = BASLIK.LOKASYONID " & _
        "RIGHT OUTER JOIN STOKSAYIM ON BASLIK.ID = STOKSAYIM.FISID " & _
        "WHERE STOKSAYIM.TIP =2 " & _
        "GROUP BY LOKASYON.ADI,STOKSAYIM.FISID, BASLIK.TARIH, STOKSAYIM.FISID2,LOKASYON.ID"

        dal.data_Grid_doldur(sorgu, "SAYIM", liste, False)
        liste.ReadOnly = False
        liste.Columns.Item("ID").Visible = False
        liste.Columns.Item("FISID2").Visible = False
        genleDegiskenler.grd_boy_ayarla(liste)

        dilCevir.dilSecimi(Me)


    End Sub

    Private Sub sec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sec.Click

        On Error Resume Next
        Dim satir As Integer = 0
        satir = liste.CurrentCell.RowIndex

        ' Cell indexes follow the SELECT column order (1 FISID, 2 FISID2, 3 TARIH, 4 LOKASYON.ID),
        ' so reordering the query shifts these values.
        ID = CInt(liste.Item(1, satir).Value)
        ID2 = CInt(liste.Item(2, satir).Value)
        sefk_Tarihi = CStr(liste.Item(3, satir).Value)
        sefk_lokasyonID = CInt(liste.Item(4, satir).Value)
        Me.Close()

        Err.Clear()
    End Sub

    Private Sub vazgec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles vazgec.Click
        Me.Close()
    End Sub

End Class
