''' <summary>
''' Replaces the whole PROMASYON table with the grid rows on save.
''' </summary>
Public Class promasyonFrm
    Private Sub gd_yap()
        Dim baglan As New DAL
        ' Clearing first stops a reload from adding the columns twice.
        grd.Columns.Clear()
        Try
            baglan.Baglan()

            Dim tip_tablo As New DataTable
            Dim tipdeger_tablo As New DataTable
            Dim tablo As New DataTable


            tablo = baglan.data_table("SELECT ID, TIP, TIPDEGER, KACADETE, BARKOD, FIYAT  FROM PROMASYON", "PROMASYON")
                ' Only the columns added below are shown. Their add order sets the cell indexes 0
                ' to 5 that kayit_Click reads.
                grd.AutoGenerateColumns = False
                grd.DataSource = tablo
                ' Under Mono the grid's own new row of a bound table loses the row typed into it and
                ' adds empty ones; a promotion is typed into an empty row kept at the end instead.
                grd.AllowUserToAddRows = False
                tablo.Rows.Add()

                Dim ID_tip As New DataGridViewTextBoxColumn
                ID_tip.DataPropertyName = "ID"
                ID_tip.HeaderText = "ID"
                ID_tip.Name = "ID"
                Me.grd.Columns.Add(ID_tip)
                ID_tip.Visible = False


                Dim tip As New DataGridViewComboBoxColumn
                tip.DataPropertyName = "TIP"
                tip.HeaderText = "TIP"
                tip.Name = "TIP"
                tip.DropDownWidth = 160
                tip.Width = 90
                tip.MaxDropDownItems = 5
                tip.FlatStyle = FlatStyle.Flat
                tip.AutoComplete = True
                ' The combo has no separate value member, so TIP stores this localised text. A
                ' stored TIP that matches neither item raises the grid's DataError.
                tip.Items.Add(dil_Sec.MsgBox_Mesaj(Me, "promasyon_0"))
                tip.Items.Add(dil_Sec.MsgBox_Mesaj(Me, "promasyon_1"))


                Me.grd.Columns.Add(tip)

                Dim tipdeger As New DataGridViewTextBoxColumn
                tipdeger.DataPropertyName = "TIPDEGER"
                tipdeger.HeaderText = "TIPDEGER"
                tipdeger.Name = "TIPDEGER"
                tipdeger.DefaultCellStyle.Format = ""
                tipdeger.DefaultCellStyle.NullValue = ""
                Me.grd.Columns.Add(tipdeger)

                Dim kacadet As New DataGridViewTextBoxColumn
                kacadet.DataPropertyName = "KACADETE"
                kacadet.HeaderText = "KACADETE"
                kacadet.Name = "KACADETE"
                kacadet.DefaultCellStyle.Format = "0"
                ' NullValue only changes the display; an empty cell still holds DBNull, and that
                ' is what gets saved.
                kacadet.DefaultCellStyle.NullValue = "0"
                Me.grd.Columns.Add(kacadet)


                Dim barkod As New DataGridViewTextBoxColumn
                barkod.DataPropertyName = "BARKOD"
                barkod.HeaderText = "BARKOD"
                barkod.Name = "BARKOD"
                barkod.DefaultCellStyle.Format = ""
                barkod.DefaultCellStyle.NullValue = ""
                Me.grd.Columns.Add(barkod)

                Dim fiyat As New DataGridViewTextBoxColumn
                fiyat.DataPropertyName = "FIYAT"
                fiyat.HeaderText = "FIYAT"
                fiyat.Name = "FIYAT"
                fiyat.DefaultCellStyle.Format = "0.00"
                fiyat.DefaultCellStyle.NullValue = "0.00"
                Me.grd.Columns.Add(fiyat)
                ' A sort would move the empty last row away from the end, where it is looked for.
                For Each c As DataGridViewColumn In grd.Columns : c.SortMode = DataGridViewColumnSortMode.NotSortable : Next

        Finally
            baglan.Kapat()
        End Try
    End Sub

    Private Sub promasyonFrm_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        dil_Sec.dilSecimi(Me)
        gd_yap()
    End Sub
    Private Sub grd_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles grd.CellEndEdit
        ' the empty row at the end typed into is kept, and another empty row follows it; Enter moves down to it
        If e.RowIndex = grd.Rows.Count - 1 AndAlso Convert.ToString(grd(e.ColumnIndex, e.RowIndex).Value) <> "" Then CType(grd.DataSource, DataTable).Rows.Add() : bos_satira_in(grd, e)
    End Sub
    Private Sub grd_KeyDown(sender As Object, e As KeyEventArgs) Handles grd.KeyDown
        ' Delete leaves the empty row at the end, the place for a new promotion, as it left the grid's own new row
        If e.KeyCode = Keys.Delete Then grd.Rows(grd.Rows.Count - 1).Selected = False
    End Sub
    Private Sub grd_MouseDown(sender As Object, e As EventArgs) Handles grd.MouseDown, grd.DataError
        bos_duzenlemeyi_bitir(grd)
    End Sub
    Private Sub kayit_Click(sender As System.Object, e As System.EventArgs) Handles kayit.Click
        On Error Resume Next
        Dim i As Integer
        Dim hasdizi As Hashtable
        Dim baglan As New DAL
        Dim arrldizi As New ArrayList
        ' A value the column refuses stays open in its cell and nothing is saved until it is mended.
        If Not grd.EndEdit() AndAlso grd.IsCurrentCellInEditMode Then
            OtomatikMesaj.ekran_mesaji = "kayityapilamadi"
            OtomatikMesaj.ShowDialog()
            Exit Sub
        End If

        ' All rows are deleted first, then every grid row is inserted again, in one transaction.
        arrldizi.Add(New Hashtable From {{"TABLO", "PROMASYON"}, {"IS", "SIL"}})
        ' Count - 2 skips the empty row kept at the bottom for a new promotion. With 3 rows, Count
        ' is 4 and the loop runs 0 to 2. An empty grid inserts nothing.
        For i = 0 To grd.Rows.Count - 2
            hasdizi = New Hashtable
            ' The grid's ID value is not passed on; ID is always an empty string.
            hasdizi.Add("ID", "")
            hasdizi.Add("TABLO", "PROMASYON")
            hasdizi.Add("TIP", grd.Rows(i).Cells(1).Value)
            hasdizi.Add("TIPDEGER", grd.Rows(i).Cells(2).Value)
            hasdizi.Add("KACADETE", grd.Rows(i).Cells(3).Value)
            hasdizi.Add("BARKOD", grd.Rows(i).Cells(4).Value)
            hasdizi.Add("FIYAT", grd.Rows(i).Cells(5).Value)
            hasdizi.Add("IS", "KAYIT")
            arrldizi.Add(hasdizi)
        Next
        baglan.row_Save_TRANS(arrldizi)

        ' E equal to "E" marks a failed save (as for every other caller); anything else shows the saved message.
        If baglan.E <> "E" Then

            With OtomatikMesaj
                OtomatikMesaj.ekran_mesaji = "kayityapildi"
                OtomatikMesaj.SES = False
                OtomatikMesaj.ShowDialog()
            End With

        Else
            With OtomatikMesaj
                OtomatikMesaj.ekran_mesaji = "kayityapilamadi"
                .ShowDialog()
            End With

        End If
        If Err.Number <> 0 Then

            Dim hata As New Errorr
            hata.WriteLog(Me.Name & "_kayit" & Err.Description)
        End If
        Err.Clear()
    End Sub
End Class
