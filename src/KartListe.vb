' Shows a list of records in grd and filters it by the first letter of ADI, either through a row
' of letter buttons built from the CARI table or by a typed prefix, all through the shared
' DataView dv. Clicking a record loads its CARIEXTRALER rows, with a running balance, into
' detay_grd. Clicking one of those rows loads its FISDETAY lines into fis_detay and sets the Tag
' values that duzeltsen reads to pick an editor. The fields secili_cari, secili_Fis and dv carry
' state between handlers, so listeyi_doldur must run before any filter, and a record must be
' clicked before the statement or report is built. Each handler continues past errors, and some
' log them through Errorr.WriteLog.
Imports System.Data.OleDb
Imports System.Data
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic

Public Class kartListe
    Dim sCommand As SqlCommand
    Dim sAdapter As SqlDataAdapter
    Dim sBuilder As SqlCommandBuilder
    Dim sDs As DataSet
    Dim sTable As DataTable
    ''' <summary>
    ''' Shared data access object used to fill all three grids and to delete statement rows.
    ''' </summary>
    Dim sdal As New DAL
    Public liste_SQL As String
    ''' <summary>
    ''' Row index in grd of the record whose statement is shown; -1 means none has been clicked yet,
    ''' and extre_Click returns in that case.
    ''' </summary>
    Dim secili_cari As Integer = -1
    ''' <summary>
    ''' Row index in detay_grd of the statement line whose details are shown.
    ''' </summary>
    Dim secili_Fis As Integer = -1
    ''' <summary>
    ''' Created anew on each reload, so any earlier letter or search filter is dropped when the list
    ''' is refilled.
    ''' </summary>
    Dim dv As DataView


    Private Sub dil_Sec()
        Dim dil As New Language
        dil.dilSecimi(Me)
    End Sub
    ''' <summary>
    ''' Refills grd, then rebuilds the view, row colours and letter buttons in that order, because
    ''' each of the later steps reads the freshly bound grid.
    ''' </summary>
    Public Sub listeyi_doldur()
        On Error Resume Next
        grd.DefaultCellStyle.ForeColor = Color.White
        sdal.data_Grid_doldur(CARI_liste_SQL, "liste_SQL", grd, False)
        grd.ReadOnly = True
        ' The DataView constructor needs a DataTable, so this relies on data_Grid_doldur leaving a
        ' DataTable as the grid's source.
        dv = New DataView(grd.DataSource)
        renklendir()
        harfleri_listele()
        dil_Sec()
        If Err.Number <> 0 Then
            Dim hata As New Errorr
            hata.WriteLog(Me.Name + "_listeyi_doldur" + Err.Description, "")
        End If
        Err.Clear()
    End Sub

    ''' <summary>
    ''' Builds one button per distinct first letter of CARI.ADI plus one extra red button with empty
    ''' text. For letters A, B and C there are 4 columns, and each gets an equal share because every
    ''' column carries the same percent weight.
    ''' </summary>
    Private Sub harfleri_listele()
        On Error Resume Next
        Dim veri As New DAL
        Dim bsn As New bsn
        Dim renk As New renk
        Dim i As Integer
        Dim butontable As DataTable
        Dim sorgu As String = "SELECT SUBSTRING(ADI, 1, 1) AS HARF FROM CARI GROUP BY SUBSTRING(ADI, 1, 1) ORDER BY HARF"
        Dim h As Integer
        h = 1
        butontable = veri.data_table(sorgu, "LOKASYON")
        ' The panel stays hidden while its controls and styles are rebuilt and is shown again once
        ' every button is in place.
        harfler.Visible = False
        kontrolleri_birak(harfler)
        harfler.Controls.Clear()
        harfler.ColumnStyles.Clear()
        harfler.RowStyles.Clear()
        harfler.Dock = DockStyle.Fill
        harfler.CellBorderStyle = TableLayoutPanelCellBorderStyle.None
        ' One column more than the number of letters, for the trailing clear button.
        i = butontable.Rows.Count + 1
        harfler.ColumnCount = i
        harfler.RowCount = h
        For q As Integer = 1 To i
            harfler.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100))
        Next
        ' The loop runs to Rows.Count inclusive, so its last pass, where p equals the row count,
        ' makes the red button.
        For p As Integer = 0 To butontable.Rows.Count
            Dim a As New Button
            If p < butontable.Rows.Count Then
                With a
                    .FlatStyle = FlatStyle.Flat
                    .ForeColor = Color.White
                    .BackColor = Color.DarkOrchid
                    .Dock = DockStyle.Fill
                    .Visible = True
                    .Font = New Font("Arial", 12, FontStyle.Bold)
                    .Text = butontable.Rows(p).Item(0)
                    .Margin = New Padding(0, 0, 0, 0)
                End With
            Else
                With a
                    .FlatStyle = FlatStyle.Flat
                    .ForeColor = Color.White
                    .BackColor = Color.Red
                    .Dock = DockStyle.Fill
                    .Visible = True
                    .Font = New Font("Arial", 12, FontStyle.Bold)
                    .Text = ""
                    .Margin = New Padding(0, 0, 0, 0)
                End With
            End If
            harfler.Controls.Add(a, p, 0)
            ' Removing before adding keeps the click wired to harf_click exactly once.
            RemoveHandler a.Click, AddressOf harf_click
            AddHandler a.Click, AddressOf harf_click
        Next
        harfler.Visible = True
        If Err.Number <> 0 Then
            Dim hata As New Errorr
            hata.WriteLog(Me.Name + "_harfleri_listrele" + Err.Description, "")
        End If
        Err.Clear()
    End Sub

    ''' <summary>
    ''' Filters by the clicked button's text as a prefix. The red button's empty text gives "ADI
    ''' Like '%'", which shows every row whose ADI is not null.
    ''' </summary>
    Private Sub harf_click(sender As Object, e As EventArgs)
        On Error Resume Next
        dv.RowFilter = "ADI Like '" & sender.Text.Trim & "%'"
        grd.DataSource = dv
        ' Rebinding the view resets the per-row styling, so the colours are applied again.
        renklendir()
        Err.Clear()
    End Sub
    ''' <summary>
    ''' Same filter driven by a string, used by the Ctrl plus letter shortcut.
    ''' </summary>
    Private Sub harf_click(gelen As String)
        On Error Resume Next
        dv.RowFilter = "ADI Like '" + gelen.Trim + "%'"
        grd.DataSource = dv
        renklendir()
        Err.Clear()
    End Sub
    ''' <summary>
    ''' Colours each row by column 3: a positive number gives RoyalBlue, and zero, negative,
    ''' non-numeric or null gives DeepPink. Every non-null value is passed through _yuvarla. Columns
    ''' are reached by index, so this depends on the column order of the list query.
    ''' </summary>
    Private Sub renklendir()
        On Error Resume Next
        For Each dr As DataGridViewRow In grd.Rows
            If IsNumeric(dr.Cells(3).Value) AndAlso CDbl(dr.Cells(3).Value.ToString) > 0 Then
                dr.Cells(3).Value = _yuvarla(dr.Cells(3).Value)
                dr.DefaultCellStyle.BackColor = Color.RoyalBlue
            Else
                dr.DefaultCellStyle.BackColor = Color.DeepPink
                If Not IsDBNull(dr.Cells(3).Value) Then
                    dr.Cells(3).Value = _yuvarla(dr.Cells(3).Value)
                End If
            End If
        Next
        grd.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        grd.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        grd.Columns("ID").Visible = False
        Err.Clear()
    End Sub
    ''' <summary>
    ''' KeyValue 17 is the Ctrl key pressed on its own, which is ignored. For other keys, Chr of the
    ''' key code gives the upper-case letter, so Ctrl+B filters with "ADI Like 'B%'".
    ''' </summary>
    Private Sub kartListe_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.Modifiers = Keys.Control Then
            If Not e.KeyValue = 17 Then
                harf_click(Chr(e.KeyCode))
            End If
        End If
    End Sub

    Private Sub cariListe_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        listeyi_doldur()
        grd_boy_ayarla(grd)
        dil_Sec()
        klavye_yerlestir(ara)
        If Err.Number <> 0 Then
            Dim hata As New Errorr
            hata.WriteLog(Me.Name + "_load" + Err.Description, "")
        End If
        Err.Clear()
    End Sub

    ''' <summary>
    ''' Opens the default kart instance empty and reloads the list after it closes so that a new
    ''' record appears.
    ''' </summary>
    Private Sub yeniCari_Click(sender As Object, e As EventArgs) Handles yenikart.Click
        On Error Resume Next
        Using sayfa = My.Forms.kart
            My.Forms.kart.ShowDialog()
            listeyi_doldur()
            grd_boy_ayarla(grd)
        End Using
        Err.Clear()
    End Sub
    ''' <summary>
    ''' Opens kart with the value in column 0, the record key used throughout this form, and reloads
    ''' the list after the dialog closes.
    ''' </summary>
    Private Sub seciliCariyiDuzelt_Click(sender As Object, e As EventArgs) Handles secilikartiDuzelt.Click
        On Error Resume Next
        Dim i As Integer = grd.CurrentCell.RowIndex
        Using sayfa = New kart
            sayfa.gelenCari_Id = grd.Item(0, i).Value
            sayfa.ShowDialog()
            listeyi_doldur()
            grd_boy_ayarla(grd)
        End Using
        Err.Clear()
    End Sub

    Private Sub grd_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs)
        grd.RowTemplate.Height = 30
    End Sub
    ''' <summary>
    ''' Opens karthareket for the current record, passing its name and column 0 key and placing the
    ''' caret at the end of the name. fis_detay is emptied first.
    ''' </summary>
    Private Sub hesaphareketi_Click(sender As Object, e As EventArgs) Handles yenihesaphareketi.Click
        On Error Resume Next
        Dim secilen As Integer = 0
        secilen = grd.CurrentCell.RowIndex
        ''hengi bir grid secili olmayabilir
        If secilen < 0 Then Return
        fis_detay.DataSource = Nothing
        Using sayfa = New karthareket
            sayfa.listedenmi = True
            sayfa.cariadi.Text = grd.Item(1, secilen).Value.ToString.Trim
            sayfa.carikodu = grd.Item(0, secilen).Value
            sayfa.cariadi.SelectionStart = sayfa.cariadi.Text.Length
            sayfa.ShowDialog()
        End Using
        Err.Clear()
    End Sub

    ''' <summary>
    ''' Remembers the clicked row so that later statement, report and delete actions refer to it.
    ''' </summary>
    Private Sub grd_Click(sender As Object, e As EventArgs) Handles grd.Click
        On Error Resume Next
        Dim i As Integer = grd.CurrentCell.RowIndex
        secili_cari = i
        cari_extre_Liste()
        dil_Sec()
        Err.Clear()
    End Sub
    ''' <summary>
    ''' The DEVİR column is a running balance: for each row it sums BORC - ALACAK over this record's
    ''' rows with ID up to that row's ID. Example: row 5 with BORC 100, then row 8 with ALACAK 30,
    ''' gives 100 and then 70.
    ''' </summary>
    Public Sub cari_extre_Liste()
        On Error Resume Next
        Dim sorgu As String
        If IsNumeric(grd.Item(0, secili_cari).Value) And secili_cari >= 0 Then
            sorgu = "SELECT ID,FISID, BELGETURU, TARIH, PARABIRIMI, ALACAK, BORC,(SELECT ISNULL(SUM(BORC - ALACAK), 0) AS BAKIYE FROM CARIEXTRALER WHERE (ID <= T1.ID) AND CARIID = " & grd.Item(0, secili_cari).Value & ") AS DEVİR,ODEMETIPI FROM CARIEXTRALER AS T1 WHERE(CARIID = " & grd.Item(0, secili_cari).Value & ") ORDER BY ID"
            sdal.data_Grid_doldur(sorgu, "CARIEXTRALER", detay_grd, False)
            detay_grd.ReadOnly = True
        End If
        ' Indexes 5 to 7 are ALACAK, BORC and DEVİR in the query's column order.
        detay_grd.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        detay_grd.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        detay_grd.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ' Clears the previous record's fiche lines so they are not shown under another record.
        fis_detay.Columns.Clear()
        detay_grd.Columns("ID").Visible = False
        detay_grd.Columns("ODEMETIPI").Visible = False
        detay_grd.Columns("FISID").Visible = False
        ' Reselects the record using cell 1, because column 0 is hidden.
        grd.CurrentCell = grd.Rows(secili_cari).Cells(1)
        grd.Rows(secili_cari).Selected = True
        grd_boy_ayarla(detay_grd)
        ' Blanking these Tags means duzeltsen does nothing until a statement line is clicked.
        yenihesaphareketi.Tag = ""
        duzelt.Tag = ""
        Err.Clear()
    End Sub
    Private Sub detay_grd_Click(sender As Object, e As EventArgs) Handles detay_grd.Click
        On Error Resume Next
        Dim i As Integer = detay_grd.CurrentCell.RowIndex
        secili_Fis = i
        fis_detay_listele()
        dil_Sec()
        Err.Clear()
    End Sub
    ''' <summary>
    ''' Column 1 of detay_grd is FISID. When it is numeric, the fiche lines are loaded with the
    ''' stock name and the CARI name shown as PERSONEL.
    ''' </summary>
    Public Sub fis_detay_listele()
        On Error Resume Next
        Dim sorgu As String
        If IsNumeric(detay_grd.Item(1, secili_Fis).Value) Then
            sorgu = "SELECT STOK.ADI,FISDETAY.MIKTAR,FISDETAY.FIYAT,FISDETAY.TUTAR,FISDETAY.EKFIYATTOPLAMI,CARI.ADI AS PERSONEL FROM FISDETAY LEFT OUTER JOIN STOK ON FISDETAY.STOKID = STOK.ID LEFT OUTER JOIN CARI ON FISDETAY.PERSONELID = CARI.ID WHERE FISDETAY.FISID = " & detay_grd.Item(1, secili_Fis).Value
            sdal.data_Grid_doldur(sorgu, "FISDETAY", fis_detay, False)
            fis_detay.ReadOnly = True
        End If
        fis_detay.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        fis_detay.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        fis_detay.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        fis_detay.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ' ODEMETIPI 10 routes editing to stokGrisFrm with the FISID. Values 1 and 8 leave both
        ' Tags as they were. Any other value routes editing to karthareket with the row ID.
        If CDbl(detay_grd.Rows(secili_Fis).Cells("ODEMETIPI").Value.ToString) = 10 Then
            yenifis.Tag = detay_grd.Rows(secili_Fis).Cells("FISID").Value.ToString
            duzelt.Tag = "F"
        ElseIf CDbl(detay_grd.Rows(secili_Fis).Cells("ODEMETIPI").Value.ToString) = 1 Then
        ElseIf CDbl(detay_grd.Rows(secili_Fis).Cells("ODEMETIPI").Value.ToString) = 8 Then
        Else
            yenihesaphareketi.Tag = detay_grd.Rows(secili_Fis).Cells("ID").Value.ToString
            duzelt.Tag = "H"
        End If
        grd_boy_ayarla(fis_detay)
        Err.Clear()
    End Sub
    Private Sub duzelt_Click(sender As Object, e As EventArgs) Handles duzelt.Click
        On Error Resume Next
        duzeltsen()
        Err.Clear()
    End Sub
    ''' <summary>
    ''' Chooses the editor from duzelt.Tag: "F" opens stokGrisFrm with the FISID, "H" opens
    ''' karthareket with the row ID, and any other Tag opens nothing. After either editor closes,
    ''' the list is reloaded.
    ''' </summary>
    Private Sub duzeltsen()
        On Error Resume Next
        If duzelt.Tag = "F" Then
            Using sayfa = My.Forms.stokGrisFrm
                sayfa._ID = yenifis.Tag
                sayfa.ShowDialog()
                listeyi_doldur()
                grd_boy_ayarla(grd)
            End Using
        ElseIf duzelt.Tag = "H" Then
            Using sayfa = My.Forms.karthareket
                sayfa.islemID = yenihesaphareketi.Tag
                sayfa.ShowDialog()
                listeyi_doldur()
                grd_boy_ayarla(grd)
            End Using
        End If
        Err.Clear()
    End Sub
    ''' <summary>
    ''' Opens stokGrisFrm for the current record, passing its name as text and its key in
    ''' cariAdiT.Tag.
    ''' </summary>
    Private Sub yenifis_Click(sender As Object, e As EventArgs) Handles yenifis.Click
        On Error Resume Next
        Dim secilen As Integer = 0
        secilen = grd.CurrentCell.RowIndex
        Using sayfa = My.Forms.stokGrisFrm
            sayfa.cariAdiT.Text = grd.Item(1, secilen).Value.ToString.Trim
            sayfa.cariAdiT.Tag = grd.Item(0, secilen).Value
            sayfa.ShowDialog()
            listeyi_doldur()
            grd_boy_ayarla(grd)
        End Using
        Err.Clear()
    End Sub
    ''' <summary>
    ''' Only lines with a numeric FISID in column 1 reach the confirmation. On OK, the row is
    ''' deleted from CARIHESAP by the ID in column 0, and then the statement and the list are
    ''' reloaded.
    ''' </summary>
    Private Sub Sil_Click(sender As Object, e As EventArgs) Handles Sil.Click
        On Error Resume Next
        Dim veri As New DAL
        Dim kolonlar As New Hashtable
        Dim i As Integer = 0
        i = detay_grd.CurrentCell.RowIndex
        If i >= 0 Then
            If IsNumeric(detay_grd.Item(1, i).Value) Then
                My.Forms.mesajBoxfrm.Mesaj_text = "silmekistediginizdeneminmisiniz"
                My.Forms.mesajBoxfrm.sekli = mesajBoxfrm.tip.soru
                My.Forms.mesajBoxfrm.ShowDialog()

                If My.Forms.mesajBoxfrm.DialogResult = Windows.Forms.DialogResult.OK Then
                    kolonlar.Add("ID", detay_grd.Item(0, i).Value)
                    sdal.row_Save("CARIHESAP", kolonlar, DAL.Tur.Sil)
                    cari_extre_Liste()
                    listeyi_doldur()
                    grd_boy_ayarla(grd)
                End If
            End If
        End If
        If Err.Number <> 0 Then
            Dim hata As New Errorr
            hata.WriteLog(Me.Name + "_sil" + Err.Description, "")
        End If
        Err.Clear()
    End Sub

    Private Sub ara_KeyDown(sender As Object, e As KeyEventArgs) Handles ara.KeyDown
        On Error Resume Next

        If e.KeyCode = Keys.Enter Then
            ' Single quotes are doubled so that a name such as O'K becomes "ADI Like 'O''K%'" and
            ' stays a valid filter expression.
            dv.RowFilter = "ADI Like '" + ara.Text.Replace("'", "''") + "%'"
            grd.DataSource = dv
            renklendir()
        End If
        If Err.Number <> 0 Then
            Dim hata As New Errorr
            hata.WriteLog(Me.Name + "_ara" + Err.Description, "")
        End If
    End Sub

    ''' <summary>
    ''' Builds the same running-balance query as cari_extre_Liste, adds CARI.ADI through a join, and
    ''' passes the query to fastreportCLS with the cariextre.frx template under the name CARIEXTRE.
    ''' </summary>
    Private Sub extre_Click(sender As Object, e As EventArgs) Handles extre.Click
        On Error Resume Next
        If secili_cari < 0 Then Return
        Dim rapor As New fastreportCLS
        Dim sorgu As String
        If IsNumeric(grd.Item(0, secili_cari).Value) And secili_cari >= 0 Then
            sorgu = "SELECT T1.CARIID, T1.ID, T1.FISID, T1.BELGETURU, T1.TARIH, T1.PARABIRIMI, T1.ALACAK, T1.BORC, (SELECT        ISNULL(SUM(BORC - ALACAK), 0) AS BAKIYE FROM CARIEXTRALER AS CARIEXTRALER_1 WHERE  (ID <= T1.ID) AND (CARIID = " & grd.Item(0, secili_cari).Value & ")) AS DEVİR, T1.ODEMETIPI,CARI.ADI FROM  CARIEXTRALER AS T1 LEFT OUTER JOIN " &
                "CARI ON T1.CARIID = dbo.CARI.ID WHERE (T1.CARIID = " & grd.Item(0, secili_cari).Value & ") ORDER BY T1.ID"

            rapor.Rapor(sorgu, "cariextre.frx", "CARIEXTRE", fastreportCLS.islem.yaz)
        End If
        Err.Clear()
    End Sub

    ''' <summary>
    ''' Same action as the edit button, but for the double-clicked row.
    ''' </summary>
    Private Sub grd_DoubleClick(sender As Object, e As EventArgs) Handles grd.DoubleClick
        On Error Resume Next
        Dim i As Integer = grd.CurrentCell.RowIndex
        Using sayfa = New kart
            sayfa.gelenCari_Id = grd.Item(0, i).Value
            sayfa.ShowDialog()
            listeyi_doldur()
            grd_boy_ayarla(grd)
        End Using
        Err.Clear()
    End Sub

    ''' <summary>
    ''' Colours are applied again after sorting so that each row's colour follows its own column 3
    ''' value.
    ''' </summary>
    Private Sub grd_Sorted(sender As Object, e As EventArgs) Handles grd.Sorted
        renklendir()
    End Sub

    Private Sub kapat_Click(sender As Object, e As EventArgs) Handles kapat.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Click fires before DoubleClick, so detay_grd_Click has already set the Tags for this row
    ''' before duzeltsen reads them.
    ''' </summary>
    Private Sub detay_grd_DoubleClick(sender As Object, e As EventArgs) Handles detay_grd.DoubleClick
        duzeltsen()
    End Sub
End Class
