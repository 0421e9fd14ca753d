''' <summary>
''' A stock list form: it loads stock rows into grd as one quantity column per top-level location,
''' keeps a DataView over that table for barcode, name-prefix and group-prefix filtering, and builds
''' two button strips, one with the first letters of stock names and one with the locations.
''' Choosing a row and then the movements button or a location button fills detay_grd with that
''' stock's movements and a running balance. After most dialogs close, listeyi_doldur reloads the
''' grid and rebuilds dv and the letter strip, so any active filter is dropped. Errors are mostly
''' swallowed by On Error Resume Next and written to the log through Errorr.
''' </summary>
Public Class stokListesi
    ''' <summary>
    ''' Shared data access object; LOKASYONLARI_listele, harfleri_listele and the barcode branch of
    ''' ara_KeyDown declare their own local DAL that hides this one.
    ''' </summary>
    Dim sdal As DAL = New DAL
    ''' <summary>
    ''' Set only in listeyi_doldur. Every filter handler writes its RowFilter and rebinds grd to it.
    ''' Until a load has succeeded it is Nothing, and the filter handlers fail silently.
    ''' </summary>
    Dim dv As DataView
    ''' <summary>
    ''' Passes the whole form to Language.dilSecimi. It is called again after each grid reload, so
    ''' it runs once the new columns exist.
    ''' </summary>
    Private Sub dil_Sec()

        Dim kdil As Language = New Language
        kdil.dilSecimi(Me)

    End Sub
    Public Sub listeyi_doldur()
        On Error Resume Next
        Dim devirTbl As String
        Dim lokasyonSQLsi As String
        ' The text returned here goes inside IN(...), so each top-level location becomes its own
        ' quantity column in the pivot.
        devirTbl = sdal.PivotDegerver("SELECT ADI FROM LOKASYON WHERE (USTID = 0)")
        Dim sorgu As String = "SELECT ID, ADI, GRUP, BARKOD, MIKTAR," & personel_fiyat_ADI & ",LOKASYON FROM STOK_LISTESI "
        ' Sums MIKTAR per stock per location. A stock with 5 units in one location and 3 in
        ' another gives one row with 5 and 3 in those columns, and a location with no rows for
        ' that stock shows NULL.
        lokasyonSQLsi = "SELECT * FROM (" & sorgu & ") AS YeniTablo Pivot(Sum ([MIKTAR]) FOR LOKASYON IN(" & devirTbl & ")) AS PivotTablosu ORDER BY ADI"

        ' With no top-level locations IN() would be empty, so the grid, dv and letter strip are
        ' left as they were.
        If devirTbl = "" Then Exit Sub
        sdal.data_Grid_doldur(lokasyonSQLsi, "liste_SQL", grd, False)
        ' Relies on data_Grid_doldur binding a DataTable. The new view starts with no RowFilter.
        dv = New DataView(CType(grd.DataSource, DataTable))

        harfleri_listele()
        dil_Sec()

        If Err.Number <> 0 Then
            Dim erk As New Errorr
            erk.WriteLog(Me.Name & "_listeyi_doldur" & Err.Description, "")
        End If
        Err.Clear()
    End Sub
    Private Sub grd_DataBindingComplete(sender As Object, e As System.Windows.Forms.DataGridViewBindingCompleteEventArgs) Handles grd.DataBindingComplete
        On Error Resume Next
        ' Column 0 is the stock ID. It is hidden but still read through grd(0, i) by the edit and
        ' movement handlers.
        grd.Columns(0).Visible = False
        grd_boy_ayarla(grd)

        If Err.Number <> 0 Then
            Dim erk As New Errorr
            erk.WriteLog(Me.Name & "_grd.dataBiddingComplate" & Err.Description, "")
        End If
        Err.Clear()
    End Sub
    Private Sub stokListesi_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Ctrl plus a key filters by that key's character. KeyValue 17 is the Ctrl key itself,
        ' excluded so pressing Ctrl alone does not filter.
        If e.Modifiers = Keys.Control AndAlso e.KeyValue <> 17 Then harf_click(Chr(e.KeyCode))
    End Sub
    Private Sub stokListesi_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        listeyi_doldur()
        dil_Sec()
        LOKASYONLARI_listele()
        klavye_yerlestir(ara)
        ' Collapses row 4 of the button panel unless RESTORANTMI is set.
        If Not RESTORANTMI Then butonpanel.RowStyles(4).Height = 0

        If Err.Number <> 0 Then
            Dim erk As New Errorr
            erk.WriteLog(Me.Name & "_load" & Err.Description, "")
        End If
        Err.Clear()
    End Sub
    ''' <summary>
    ''' Picks the column for non-numeric searches. It is reset to ADI by letter clicks and by any
    ''' search that matches nothing.
    ''' </summary>
    Dim arama_ne_ile As String = "ADI"
    Private Sub ara_KeyDown(sender As Object, e As KeyEventArgs) Handles ara.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Enter Then
            ' Numeric input is treated as a barcode and must match exactly; anything else is a
            ' prefix search.
            If IsNumeric(ara.Text.Trim) Then
                dv.RowFilter = "BARKOD = '" & ara.Text.Trim & "'"
                grd.DataSource = dv
                ' When no stock has this barcode, a valid code may open the stock form prefilled
                ' with it.
                If dv.Count = 0 Then
                    Dim sdal As New DAL
                    Dim gbrk As String
                    gbrk = ara.Text.Trim

                    ' Codes starting with "99" and codes already keys of net_barkod never open the
                    ' form.
                    If gbrk <> "" And Mid(gbrk, 1, 2) <> "99" Then
                        If Not net_barkod.ContainsKey(gbrk) Then

                            If gbrk.Length = 8 Then
                                If gbrk = sdal.barkod_Checksum(Mid(gbrk, 1, 7), 8) Then
                                    ' Using disposes the My.Forms default instance, so the next
                                    ' access to My.Forms.stokFRM creates a new form.
                                    Using frm As stokFRM = My.Forms.stokFRM
                                        My.Forms.stokFRM.dis_barkod = gbrk
                                        My.Forms.stokFRM.ShowDialog()
                                        Me.listeyi_doldur()
                                    End Using
                                End If
                            ElseIf gbrk.Length = 13 Then
                                If gbrk = sdal.barkod_Checksum(Mid(gbrk, 1, 12), 13) Then
                                    Using frm As stokFRM = My.Forms.stokFRM
                                        My.Forms.stokFRM.dis_barkod = gbrk
                                        My.Forms.stokFRM.ShowDialog()
                                        Me.listeyi_doldur()
                                    End Using
                                End If
                            End If

                        End If
                        ' Cleared for any unmatched code not starting with "99", whether or not a
                        ' dialog was shown.
                        ara.Text = ""
                    End If
                End If
            Else
                If arama_ne_ile = "GRUP" Then
                    ' Single quotes are doubled for the RowFilter string literal. Typing O'K gives
                    ' GRUP Like 'O''K%'.
                    dv.RowFilter = "GRUP Like '" & ara.Text.Trim.Replace("'", "''") & "%'"

                Else
                    dv.RowFilter = "ADI Like '" & ara.Text.Trim.Replace("'", "''") & "%'"
                End If
                grd.DataSource = dv
                ' Falling back to ADI means the next search uses names again.
                If dv.Count = 0 Then arama_ne_ile = "ADI"
            End If
        End If

        If Err.Number <> 0 Then
            Dim erk As New Errorr
            erk.WriteLog(Me.Name & "_ara" & Err.Description, "")
        End If
        Err.Clear()

    End Sub
    Private Sub yeniStok_Click(sender As Object, e As EventArgs) Handles yeniStok.Click
        Using frm As stokFRM = New stokFRM
            ' Passes 0 as the id, while the edit paths pass the selected row's ID.
            frm.idisi.Text = 0
            frm.ShowDialog()
            Me.listeyi_doldur()
        End Using
    End Sub
    Private Sub degis_Stok_Click(sender As Object, e As EventArgs) Handles degisstok.Click
        On Error Resume Next
        ' With no current cell this line raises an error that is skipped, and IsNumeric on the
        ' empty sid stops the dialog from opening.
        Dim i As Integer = grd.CurrentCell.RowIndex
        ' Appending "" turns a DBNull ID into an empty string instead of raising.
        Dim sid As String = grd(0, i).Value & ""
        If IsNumeric(sid) Then
            Using frm As stokFRM = New stokFRM
                frm.idisi.Text = sid
                frm.ShowDialog()
                Me.listeyi_doldur()
            End Using
        End If

        Err.Clear()
    End Sub
    Private Sub GRUPTANIMLARI_Click(sender As Object, e As EventArgs) Handles GRUPTANIMLARI.Click
        Using Frm As New stokgrupfrm
            Frm.ShowDialog()
        End Using
    End Sub
    Private Sub deposefkfisi_Click(sender As Object, e As EventArgs) Handles deposefkfisi.Click
        Using frm As New stokdeposefk
            frm.ShowDialog()
            Me.listeyi_doldur()
        End Using
    End Sub
    Private Sub depoistekfisi_Click(sender As Object, e As EventArgs) Handles depoistekfisi.Click
        Using frm As New depodanistek
            frm.ShowDialog()
        End Using
    End Sub
    Private Sub URUNNOTLARI_Click(sender As Object, e As EventArgs) Handles URUNNOTLARI.Click
        Using frm As New parametlerfRM
            frm.Tablosu = "YEMEKNOTLARI"
            frm.ShowDialog()
        End Using
    End Sub
    Private Sub hareketler_Click(sender As Object, e As EventArgs) Handles hareketler.Click
        On Error Resume Next
        Dim i As Integer = 0

        i = grd.CurrentCell.RowIndex
        Dim sql As String
        Dim sid As String = grd(0, i).Value & ""
        ' The correlated subquery sums every movement of the stock dated at or before each row,
        ' giving a running balance. Movements of +10 then -3 show DEVIR 10 then 7. Rows sharing
        ' one TARIH all show the combined total for that date.
        sql = "SELECT TARIH, ADI, Miktar,(SELECT ISNULL(SUM(Miktar), 0) AS KBAKIYE FROM STOKHAREKET WHERE (TARIH <= STOKHAREKET_1.TARIH) AND (STOKID = " & sid & ")) AS DEVIR FROM  STOKHAREKET AS STOKHAREKET_1 WHERE(STOKID = " & sid & ") ORDER BY TARIH"
        sdal.data_Grid_doldur(sql, "detay_grd", detay_grd, False)
        detay_grd.ReadOnly = True
        grd_boy_ayarla(detay_grd)
        dil_Sec()
        Err.Clear()

    End Sub
    Private Sub LOKASYONLARI_listele()
        On Error Resume Next
        Dim sdal As New DAL
        Dim l As New bsn
        Dim srt, utop As Integer
        Dim sqls As String = "SELECT ID, ADI, ZEMINRENGI, MOUSERENGI FROM LOKASYON WHERE (USTID = 0)"
        Dim k As New renk
        Dim satir As Integer = 1
        Dim tbl As DataTable = sdal.data_table(sqls, "LOKASYON")

        ugrp.Visible = False
        ugrp.Controls.Clear()
        ugrp.ColumnStyles.Clear()
        ugrp.RowStyles.Clear()

        ugrp.Dock = DockStyle.Fill
        ugrp.CellBorderStyle = TableLayoutPanelCellBorderStyle.None
        utop = tbl.Rows.Count

        ' With one location the strip's row in listePanel is collapsed and no buttons are added.
        ' ugrp stays hidden.
        If utop = 1 Then
            listePanel.RowStyles(3).Height = 0
            Exit Sub
        End If
        ugrp.ColumnCount = utop

        ' Each column gets the same percent weight, so the buttons share the width equally.
        For j = 1 To utop
            ugrp.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100))
        Next

        ugrp.RowCount = satir

        For z = 1 To satir
            ugrp.RowStyles.Add(New RowStyle(SizeType.Percent, 100))
        Next

        srt = 0
        Dim u As Integer = -1

        ' Because utop equals the row count, f Mod utop is 0 only at f = 0. u moves from -1 to 0
        ' once, and every button goes in row 0.
        For f = 0 To tbl.Rows.Count - 1
            Dim btn As New Button

            With btn
                .FlatStyle = FlatStyle.Flat
                .ForeColor = Color.White
                .BackColor = Color.Red
                .Dock = DockStyle.Fill
                .Visible = True
                .Font = New Font("Arial", 9, FontStyle.Bold)
                .Text = tbl.Rows(f).Item(1)
                ' The location ID stored in Tag is passed by not_click to lokasyonhareket.
                .Tag = tbl.Rows(f).Item(0)
                .Margin = New Padding(0, 0, 0, 0)
                ' Custom colours are applied only when ZEMINRENGI is not empty; otherwise the
                ' button stays red.
                If tbl.Rows(f).Item(2).ToString <> "" Then k.butonRenklendir(btn, tbl.Rows(f).Item(2), tbl.Rows(f).Item(3))
            End With

            If f Mod utop = 0 Then
                srt = 0
                u = u + 1
            End If

            ugrp.Controls.Add(btn, srt, u)
            srt = srt + 1

            ' On a new button nothing is attached yet, so RemoveHandler does nothing and each
            ' button gets exactly one handler.
            RemoveHandler btn.Click, AddressOf not_click
            AddHandler btn.Click, AddressOf not_click


        Next
        ugrp.Visible = True

        If Err.Number <> 0 Then
            Dim erk As New Errorr
            erk.WriteLog(Me.Name & "_LOKASYONLARI_listele" & Err.Description, "")
        End If
        Err.Clear()
    End Sub
    Private Sub harfleri_listele()
        On Error Resume Next

        Dim sdal As New DAL
        Dim l As New bsn
        Dim srt, utop As Integer
        ' Gives the distinct first characters of stock names, in sorted order, one button each.
        Dim sqls As String = "SELECT SUBSTRING(ADI, 1, 1) AS HARF FROM STOK GROUP BY SUBSTRING(ADI, 1, 1) ORDER BY HARF"

        Dim k As New renk
        Dim satir As Integer = 1
        Dim tbl As DataTable = sdal.data_table(sqls, "LOKASYON")

        harfler.Visible = False
        kontrolleri_birak(harfler)
        harfler.Controls.Clear()
        harfler.ColumnStyles.Clear()
        harfler.RowStyles.Clear()

        harfler.Dock = DockStyle.Fill
        harfler.CellBorderStyle = TableLayoutPanelCellBorderStyle.None
        ' One extra column for the trailing blank button.
        utop = tbl.Rows.Count + 1

        harfler.ColumnCount = utop
        harfler.RowCount = satir

        For j = 1 To utop
            harfler.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100))
        Next

        srt = 0
        Dim u As Integer = 0

        For f = 0 To tbl.Rows.Count
            Dim btn As New Button

            If f < tbl.Rows.Count Then
                With btn
                    .FlatStyle = FlatStyle.Flat
                    .ForeColor = Color.White
                    .BackColor = Color.RoyalBlue
                    .Dock = DockStyle.Fill
                    .Visible = True
                    .Font = New Font("Arial", 12, FontStyle.Bold)
                    .Text = tbl.Rows(f).Item(0)
                    .Name = tbl.Rows(f).Item(0) & "12345"
                    .Margin = New Padding(0, 0, 0, 0)
                End With
            Else
                With btn
                    .FlatStyle = FlatStyle.Flat
                    .ForeColor = Color.White
                    .BackColor = Color.Red
                    .Dock = DockStyle.Fill
                    .Visible = True
                    .Font = New Font("Arial", 12, FontStyle.Bold)
                    ' Its empty text makes harf_click filter with ADI Like '%', which shows every
                    ' row with a non-null name.
                    .Text = ""
                    .Name = "_B12345"
                    .Margin = New Padding(0, 0, 0, 0)
                End With

            End If

            harfler.Controls.Add(btn, f, 0)

            RemoveHandler btn.Click, AddressOf harf_click
            AddHandler btn.Click, AddressOf harf_click


        Next
        harfler.Visible = True

        If Err.Number <> 0 Then
            Dim erk As New Errorr
            erk.WriteLog(Me.Name & "_harfleri_listele" & Err.Description, "")
        End If
        Err.Clear()
    End Sub
    Private Sub harf_click(sender As Object, e As EventArgs)
        On Error Resume Next
        arama_ne_ile = "ADI"
        ' sender is Object, so Text is resolved late-bound; this works for the Button senders
        ' attached in harfleri_listele.
        dv.RowFilter = "ADI Like '" & sender.Text.Trim.Replace("'", "''") & "%'"
        grd.DataSource = dv
        Err.Clear()
    End Sub
    Private Sub harf_click(gelen As String)
        On Error Resume Next
        arama_ne_ile = "ADI"
        ' Keyboard path. The character comes from Chr(e.KeyCode), and quotes are not doubled here.
        dv.RowFilter = "ADI Like '" & gelen.Trim & "%'"
        grd.DataSource = dv
        Err.Clear()
    End Sub
    Private Sub not_click(sender As Object, e As EventArgs)
        ' The late-bound Tag is converted to Integer on the call.
        lokasyonhareket(sender.tag)
    End Sub
    Private Sub lokasyonhareket(gelen As Integer)
        On Error Resume Next
        Dim i As Integer = 0
        i = grd.CurrentCell.RowIndex
        Dim sql As String
        Dim sid As String = grd(0, i).Value & ""

        ' Same running balance as hareketler_Click, but over STOKHAREKETLOKASYON. LOKASYONID is
        ' filtered in both the outer query and the subquery, so the balance counts only that
        ' location.
        sql = "SELECT TARIH, ADI, Miktar,(SELECT ISNULL(SUM(Miktar), 0) AS KBAKIYE FROM STOKHAREKETLOKASYON WHERE (LOKASYONID=" & CStr(gelen) & ") AND (TARIH <= STOKHAREKET_1.TARIH) AND (STOKID = " & sid & ")) AS DEVIR FROM  STOKHAREKETLOKASYON AS STOKHAREKET_1 WHERE (LOKASYONID=" & CStr(gelen) & ") AND (STOKID = " & sid & ") ORDER BY TARIH"
        sdal.data_Grid_doldur(sql, "detay_grd", detay_grd, False)
        detay_grd.ReadOnly = True
        grd_boy_ayarla(detay_grd)
        If Err.Number <> 0 Then
            Dim erk As New Errorr
            erk.WriteLog(Me.Name & "_lokasyonhareket" & Err.Description, "")
        End If
        Err.Clear()
    End Sub
    Private Sub stokSayimbtn_Click(sender As Object, e As EventArgs) Handles stokSayimbtn.Click
        ' Using on the default instance disposes it when the dialog returns; the list is then
        ' reloaded.
        Using My.Forms.stokSayimFrm
            My.Forms.stokSayimFrm.ShowDialog()
            Me.listeyi_doldur()
        End Using

    End Sub
    Private Sub uretimTanimi_Click(sender As Object, e As EventArgs) Handles stokmenu.Click
        Using My.Forms.stokMenuFRM
            My.Forms.stokMenuFRM.ShowDialog()
        End Using

    End Sub
    Private Sub grd_DoubleClick(sender As Object, e As EventArgs) Handles grd.DoubleClick
        On Error Resume Next
        ' Same as the edit button: opens the stock form for the selected row's ID and reloads
        ' afterwards.
        Dim i As Integer = grd.CurrentCell.RowIndex
        Dim sid As String = grd(0, i).Value & ""
        If IsNumeric(sid) Then
            Using frm As stokFRM = New stokFRM
                frm.idisi.Text = sid
                frm.ShowDialog()
                Me.listeyi_doldur()
            End Using
        End If

        Err.Clear()
    End Sub

    Private Sub kapat_Click_1(sender As Object, e As EventArgs) Handles kapat.Click
        Me.Close()
    End Sub
End Class
