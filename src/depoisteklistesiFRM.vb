''' <summary>
''' Shows request headers in a grid, with both location names, the personnel name and the date, and
''' lets the user pick one. Choosing a row copies its IDs and date into public fields and closes the
''' form, while cancelling closes it without setting them.
''' </summary>
Public Class depoisteklistesiFRM
    Public ID As Integer
    Public KIMID As Integer
    Public NERDENID As Integer
    Public TARIH As String

    Private Sub depoisteklistesiFRM_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim db As New DAL(), sql As String = ""
        Dim dil As New Language
        Me.Top = 62
        ' sec_Click reads the columns by position, so ID, TARIH, KIMID and NERDENID must stay at
        ' indexes 0, 4, 5 and 6. The inner join drops headers that have no matching CARI row.
        sql = "SELECT ISTEKBASLIK.ID, LOKASYON.ADI AS KIM, LOKASYON_1.ADI AS NERDEN, CARI.ADI AS PERSONEL, ISTEKBASLIK.TARIH,ISTEKBASLIK.KIM AS KIMID,ISTEKBASLIK.NERDEN AS NERDENID FROM  ISTEKBASLIK INNER JOIN CARI ON ISTEKBASLIK.PERSONEL = CARI.ID LEFT OUTER JOIN LOKASYON AS LOKASYON_1 ON ISTEKBASLIK.NERDEN = LOKASYON_1.ID LEFT OUTER JOIN LOKASYON ON ISTEKBASLIK.KIM = LOKASYON.ID"
        db.data_Grid_doldur(sql, "DEPOISTEK", liste, False)
        liste.ReadOnly = False
        liste.Columns("ID").Visible = False
        liste.Columns("KIMID").Visible = False
        liste.Columns("NERDENID").Visible = False
        genleDegiskenler.grd_boy_ayarla(liste)
        dil.dilSecimi(Me)
    End Sub

    Private Sub sec_Click(sender As System.Object, e As System.EventArgs) Handles sec.Click
        ' Each failing step is skipped and the form still closes.
        On Error Resume Next
        Dim satir As Integer = 0
        satir = liste.CurrentCell.RowIndex
        ID = liste.Item(0, satir).Value
        KIMID = liste.Item(5, satir).Value
        NERDENID = liste.Item(6, satir).Value
        TARIH = liste.Item(4, satir).Value
        Me.Close()
        Err.Clear()
    End Sub

    Private Sub vazgec_Click(sender As System.Object, e As System.EventArgs) Handles vazgec.Click
        Me.Close()
    End Sub


End Class
