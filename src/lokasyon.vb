''' <summary>
''' Location tree (LOKASYON), built like ililce: top-level locations (USTID 0), their sections, and
''' the sections' tables. A node's ToolTipText is its ID and its Tag its parent's ID; a new entry
''' goes under the selected node. TIP is the index of the tip combo: 0 square table, 1 package slot
''' (hidden on the waiter screen and in reservations), 2 round table.
''' </summary>
Public Class lokasyon

    Private Sub lokasyon_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        Dim msg As New Language
        msg.dilSecimi(Me)
        temizle()
        agac_doldur()
        If Err.Number <> 0 Then
            Dim hata As New Errorr
            hata.WriteLog(Me.Name & "_load" & Err.Description, "")
        End If
        Err.Clear()
    End Sub

    Private Sub agac_doldur()
        Dim dba As New DAL
        tw.Nodes.Clear()
        Dim nodeRoot As TreeNode = tw.Nodes.Add(dil_Sec.MsgBox_Mesaj(Me, "lokasyonlar"))
        dal_ekle(nodeRoot, 0, dba.data_table("SELECT ID,USTID,ADI FROM LOKASYON ORDER BY ID", "Tablo"))
        tw.ExpandAll()
        ' ExpandAll leaves the tree scrolled to its last node.
        nodeRoot.EnsureVisible()
    End Sub

    Private Sub tw_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles tw.NodeMouseClick
        On Error Resume Next
        Dim dba As New DAL
        temizle()
        id.Text = e.Node.ToolTipText
        ustid.Text = e.Node.Tag & ""
        secili.Text = e.Node.Text
        ' The root has no ID: it only serves as the parent of top-level locations.
        If id.Text = "" Then Exit Sub
        Dim dt As DataTable = dba.data_table("SELECT ADI,ZEMINRENGI,MOUSERENGI,KISISAYISI,TIP FROM LOKASYON WHERE ID = @ID", "Tablo", "@ID", CInt(id.Text))
        If dt.Rows.Count > 0 Then
            lokasyonadi.Text = dt.Rows(0)("ADI") & ""
            If dt.Rows(0)("ZEMINRENGI") & "" <> "" Then zemin.BackColor = ColorTranslator.FromHtml(dt.Rows(0)("ZEMINRENGI"))
            If dt.Rows(0)("MOUSERENGI") & "" <> "" Then mouse.BackColor = ColorTranslator.FromHtml(dt.Rows(0)("MOUSERENGI"))
            If Val(dt.Rows(0)("KISISAYISI") & "") >= 1 Then kisi.Value = Val(dt.Rows(0)("KISISAYISI") & "")
            If Val(dt.Rows(0)("TIP") & "") = 1 Or Val(dt.Rows(0)("TIP") & "") = 2 Then tip.SelectedIndex = Val(dt.Rows(0)("TIP") & "")
        End If
        ' A location with sub-locations, or used by open or closed bills or by staff, cannot be
        ' deleted.
        dt = dba.data_table("SELECT (SELECT COUNT(ID) FROM LOKASYON WHERE USTID = @ID)" _
            & " + (SELECT COUNT(ID) FROM GECICIBASLIK WHERE MASAID = @ID OR MASALOKASYONID = @ID OR LOKASYONID = @ID)" _
            & " + (SELECT COUNT(ID) FROM BASLIK WHERE MASAID = @ID OR MASALOKASYONID = @ID OR LOKASYONID = @ID)" _
            & " + (SELECT COUNT(ID) FROM CARI WHERE LOKASYONID = @ID) AS ADET", "Tablo", "@ID", CInt(id.Text))
        If CInt(dt.Rows(0)(0)) > 0 Then
            sil.Enabled = False
            sil.Text = dil_Sec.MsgBox_Mesaj(Me, "baglantivar")
        End If
        Err.Clear()
    End Sub

    Private Sub kaydet(ByVal yeniMi As Boolean)
        Dim dba As New DAL
        Dim HSB As New Hashtable
        If Not yeniMi And id.Text = "" Then
            Using OtomatikMesaj
                OtomatikMesaj.ekran_mesaji = "lokasyonsecilmekzorunda"
                OtomatikMesaj.ShowDialog()
            End Using
            Exit Sub
        End If
        If lokasyonadi.Text.Trim = "" Then Exit Sub
        If yeniMi Then
            HSB.Add("ID", "")
            ' The selected node becomes the parent; nothing or the root selected gives 0.
            HSB.Add("USTID", CInt(Val(id.Text)))
        Else
            ' A change keeps the stored parent and the table's place on the tables screen.
            HSB.Add("ID", id.Text)
            HSB.Add("USTID", CInt(Val(ustid.Text)))
        End If
        HSB.Add("ADI", lokasyonadi.Text.Trim)
        HSB.Add("ZEMINRENGI", ColorTranslator.ToHtml(zemin.BackColor))
        HSB.Add("MOUSERENGI", ColorTranslator.ToHtml(mouse.BackColor))
        ' The tables screen divides by the seat count, so it is never below 1 (kisi's minimum).
        HSB.Add("KISISAYISI", CInt(kisi.Value))
        HSB.Add("TIP", IIf(tip.SelectedIndex < 0, 0, tip.SelectedIndex))
        dba.row_Save("LOKASYON", HSB, DAL.Tur.Kaydet)
        If dba.E <> "E" Then
            Using OtomatikMesaj
                OtomatikMesaj.ekran_mesaji = "kayityapildi"
                OtomatikMesaj.SES = False
                OtomatikMesaj.ShowDialog()
            End Using
            temizle()
            agac_doldur()
        Else
            Using OtomatikMesaj
                OtomatikMesaj.ekran_mesaji = "kayityapilamadi"
                OtomatikMesaj.ShowDialog()
            End Using
        End If
    End Sub

    Private Sub ekle_Click(sender As Object, e As EventArgs) Handles ekle.Click
        kaydet(True)
    End Sub

    Private Sub guncelle_Click(sender As Object, e As EventArgs) Handles guncelle.Click
        kaydet(False)
    End Sub

    Private Sub sil_Click(sender As Object, e As EventArgs) Handles sil.Click
        If id.Text = "" Then
            Using OtomatikMesaj
                OtomatikMesaj.ekran_mesaji = "lokasyonsecilmekzorunda"
                OtomatikMesaj.ShowDialog()
            End Using
            Exit Sub
        End If
        Dim dba As New DAL
        Dim HSB As New Hashtable
        HSB.Add("ID", id.Text)
        dba.row_Save("LOKASYON", HSB, DAL.Tur.Sil)
        If dba.E <> "E" Then
            Using OtomatikMesaj
                OtomatikMesaj.ekran_mesaji = "silindi"
                OtomatikMesaj.SES = False
                OtomatikMesaj.ShowDialog()
            End Using
            temizle()
            agac_doldur()
        Else
            Using OtomatikMesaj
                OtomatikMesaj.ekran_mesaji = "silinemedi"
                OtomatikMesaj.ShowDialog()
            End Using
        End If
    End Sub

    Private Sub renk_Click(sender As Object, e As EventArgs) Handles zemin.Click, mouse.Click
        Dim btn As Button = CType(sender, Button)
        renkSec.Color = btn.BackColor
        If renkSec.ShowDialog() = Windows.Forms.DialogResult.OK Then btn.BackColor = renkSec.Color
    End Sub

    Private Sub yeni_Click(sender As Object, e As EventArgs) Handles yeni.Click
        temizle()
        lokasyonadi.Focus()
    End Sub

    Private Sub temizle()
        id.Text = ""
        ustid.Text = ""
        secili.Text = ""
        lokasyonadi.Text = ""
        kisi.Value = 4
        tip.SelectedIndex = 0
        zemin.BackColor = Color.SteelBlue
        mouse.BackColor = Color.Navy
        sil.Enabled = True
        sil.Text = dil_Sec.MsgBox_Mesaj(Me, "sil")
    End Sub
End Class
