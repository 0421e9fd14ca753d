' Lists each stock item that MENU uses as a USTSTOKID parent and lets the user pick one; after the
' form closes, the caller reads ID and stokADI, which keep their current values if the user
' cancels.
Imports VB = Microsoft.VisualBasic
Public Class stokMenulistesi
    Public ID As Integer
    Public stokADI As String = ""
    Private Sub stokMenulistesi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        On Error Resume Next
        Dim dal As New DAL
        Dim sql As String = ""
        Dim dil As New Language
        Me.Top = 62
        sql = "SELECT  MENU.USTSTOKID,STOK.ADI  FROM MENU INNER JOIN STOK ON MENU.USTSTOKID = STOK.ID GROUP BY MENU.USTSTOKID,STOK.ADI"
        dal.data_Grid_doldur(sql, "SAYIM", liste, False)
        ' With no columns the load failed; the message shows, and the code still runs on, with
        ' later errors skipped by On Error Resume Next.
        If liste.Columns.Count = 0 Then
            Using OtomatikMesaj
                OtomatikMesaj.ekran_mesaji = "hataolustu"
                OtomatikMesaj.ShowDialog()
            End Using
        End If
        liste.ReadOnly = False
        ' Column 0 holds USTSTOKID; it is hidden but sec_Click still reads it.
        liste.Columns(0).Visible = False
        genleDegiskenler.grd_boy_ayarla(liste)
        dil.dilSecimi(Me)
        VB.Err.Clear()
    End Sub

    Private Sub sec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sec.Click
        On Error Resume Next
        Dim I As Integer = 0
        I = liste.CurrentCell.RowIndex
        ID = liste.Item(0, I).Value
        stokADI = liste.Item(1, I).Value
        Me.Close()
        VB.Err.Clear()
    End Sub

    Private Sub vazgec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles vazgec.Click
        Me.Close()
    End Sub
End Class
