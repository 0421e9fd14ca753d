Imports System.Data.SqlClient
Public Class kasayarlari
    Dim dbl As New DAL
    Private Sub kasayarlari_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Any failing step is skipped and loading continues, so with no matching KASA row the
        ' controls keep their designer values.
        On Error Resume Next
        Dim diller As New Language
        diller.dilSecimi(Me)
        ' The rows are fixed heights: under Mono's font scaling the panel came out shorter than
        ' them and cut the save button in the last row down to a sliver; it fills the form instead.
        TableLayoutPanel1.Dock = DockStyle.Fill
        YEDEKSURUCUSU.Items.Clear()
        YAZICIYOLUC.Items.Clear()

        Dim oku As SqlDataReader
        Dim DiskAomimari As String
        Dim driver As String
        For Each driver In System.IO.Directory.GetLogicalDrives
            DiskAomimari = driver
            ' Only the drive letter is listed, e.g. "C:\" becomes "C", the same form that is saved
            ' to YAZICIYOLU and YEDEKYOLU.
            YEDEKSURUCUSU.Items.Add(Mid(DiskAomimari, 1, 1))
            YAZICIYOLUC.Items.Add(Mid(DiskAomimari, 1, 1))
        Next
        oku = dbl.data_redaer("SELECT ADI,RESTORANTMI,YAZICIMI,YAZICIYOLU,YEDEKYOLU,GARSONEKRANI FROM KASA WHERE KASAID='" & genleDegiskenler._CpuId & "'")
        ' If several rows match, the last row's values remain.
        While oku.Read
            ' Mono lists mount points ("/"), not drive letters: the saved letters are listed too, or
            ' the lists could not show them and a save would write them empty
            If Not YAZICIYOLUC.Items.Contains(oku.Item("YAZICIYOLU").ToString) Then YAZICIYOLUC.Items.Add(oku.Item("YAZICIYOLU").ToString)
            If Not YEDEKSURUCUSU.Items.Contains(oku.Item("YEDEKYOLU").ToString) Then YEDEKSURUCUSU.Items.Add(oku.Item("YEDEKYOLU").ToString)
            kasaadi.Text = oku.Item("ADI")
            RESTORANTMIC.Checked = CBool(oku.Item("RESTORANTMI").ToString)
            YAZICIMIC.Checked = CBool(oku.Item("YAZICIMI").ToString)
            YAZICIYOLUC.Text = oku.Item("YAZICIYOLU").ToString
            YEDEKSURUCUSU.Text = oku.Item("YEDEKYOLU").ToString
            siparismi.Checked = oku.Item("GARSONEKRANI")
        End While
        oku.Close()
        Err.Clear()
    End Sub

    Private Sub kayit_Click(sender As Object, e As EventArgs) Handles kayit.Click
        Dim resto As Integer = 0
        Dim Sorgu As String
        Dim siparis As Integer
        Dim yazsipmi As Integer = 0
        siparis = 0
        ' Checked boxes are stored as 1 and unchecked as 0.
        If RESTORANTMIC.Checked Then resto = 1
        If YAZICIMIC.Checked Then yazsipmi = 1
        If siparismi.Checked Then siparis = 1


        Sorgu = "UPDATE KASA SET GARSONEKRANI =" & siparis & " ,RESTORANTMI = " & resto & ",YAZICIMI= " & yazsipmi & ",YAZICIYOLU ='" & YAZICIYOLUC.Text.Replace("'", "''") & "',YEDEKYOLU='" & YEDEKSURUCUSU.Text.Replace("'", "''") & "'  WHERE KASAID='" & genleDegiskenler._CpuId & "'"
        If dbl.kaydet_Satir(Sorgu) Then
            Using OtomatikMesaj
                OtomatikMesaj.ekran_mesaji = "kayityapildi"
                OtomatikMesaj.SES = False
                OtomatikMesaj.ShowDialog()
            End Using
            ' Reached only when the save reports success.
            Application.Restart()
            ' Restart closes the forms from inside this dialog's loop; under Mono the main loop then
            ' waits on with no window, so this instance ends here as giris does after its Restart
            End
        End If
    End Sub

End Class
