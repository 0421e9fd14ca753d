Imports System.Data.SqlClient

''' <summary>
''' Edits whichever table Tablosu names, so Tablosu must be set before the form loads; the query and
''' every later step depend on it.
''' </summary>
Public Class parametlerfRM


    Dim sCommand As SqlCommand
    Dim sAdapter As SqlDataAdapter
    Dim sBuilder As SqlCommandBuilder
    Dim sDs As DataSet
    Dim sTable As DataTable
    Private sdal As New DAL
    Private Tablo As String
    Private yeniSatir As DataRow

    '////////////////////////////////Kaydet/////////////////////////////////////////
    Private Sub kaydet()
        Try
            ' A value the column refuses stays open in its cell and nothing is saved until it is mended.
            If Not grd.EndEdit() AndAlso grd.IsCurrentCellInEditMode Then Throw New FormatException(grd.CurrentCell.OwningColumn.Name)
            ' Update uses the commands SqlCommandBuilder generated from the SELECT. Those need a
            ' primary key or unique column in the table for edited and deleted rows. The grid leaves
            ' the row edited last open under Mono, so it is ended here; the empty row kept at the end
            ' for a new one is left out.
            Me.BindingContext(sTable).EndCurrentEdit()
            yeniSatir.RejectChanges()
            sAdapter.Update(sTable)
            ' Read back, so that the rows just added carry their ID for a later change or delete.
            sTable.Clear()
            sAdapter.Fill(sTable)
            yeniSatir = sTable.Rows.Add()
            Using OtomatikMesaj
                OtomatikMesaj.ekran_mesaji = "kayityapildi"
                OtomatikMesaj.SES = False
                OtomatikMesaj.ShowDialog()
            End Using

        Catch ex As Exception
            Using OtomatikMesaj
                OtomatikMesaj.ekran_mesaji = "kayityapilamadi"
                OtomatikMesaj.ShowDialog()
            End Using
            Dim hata As New Errorr
            hata.WriteLog(ex.Source, Tablo & " / " & "Parametreler")

        End Try
    End Sub
    '///////////////////////////////Yüklenirken/////////////////////////////////////////////
    Private Sub dil_Sec()
        Dim dil As New Language()
        dil.dilSecimi(Me)
    End Sub

    Private Sub parametler_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' A failing statement is skipped and loading carries on; only the last error is logged
        ' below.
        On Error Resume Next
        Dim str As String
        Dim i As Integer

        ' Tablo goes into the SQL text as it stands, so it must hold one table name.
        str = "SELECT * FROM " & Tablo
        sdal.Baglan()

        grd.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        grd.ColumnHeadersHeight = 40
        grd.RowTemplate.Height = 30
        grd.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        sCommand = New SqlCommand(str, sdal.con)
        sAdapter = New SqlDataAdapter(sCommand)
        sBuilder = New SqlCommandBuilder(sAdapter)
        sDs = New DataSet()
        sAdapter.Fill(sDs, Tablo)
        sTable = sDs.Tables(Tablo)
        ' Closing here is fine: the adapter opens and closes the connection itself during Update.
        sdal.Kapat()

        grd.DataSource = sDs.Tables(Tablo)
        ' Under Mono the grid's own new row of a bound table loses the row typed into it and adds
        ' empty ones; a new row is typed into an empty row of the table kept at the end instead.
        grd.AllowUserToAddRows = False
        yeniSatir = sTable.Rows.Add()
        ' The first column is hidden whatever the table.
        grd.Columns(0).Visible = False
        For i = 1 To grd.ColumnCount - 1
            ' Integer division, e.g. width 821 with 3 columns: 821\2 - 90\2 = 410 - 45 = 365 per
            ' column. With one column the loop never runs, so no divide by zero.
            grd.Columns(i).Width = grd.Width \ 2 - (90 \ (grd.ColumnCount - 1))
            ' A sort would move the empty row, and Mono's grid loses its current cell when the next
            ' empty row is added into a sorted view.
            grd.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable

        Next


        parametler.Text = Tablo
        dil_Sec()
        grd_boy_ayarla(grd)
        Me.Top = 40
        If Tablo = "FIYATADLARI" Then
            grd.AllowUserToDeleteRows = False
        Else
            grd.AllowUserToDeleteRows = True
        End If

        If Err.Number <> 0 Then

            Dim hata As New Errorr
            hata.WriteLog(Me.Name & "_load" & Err.Description)
        End If
        Err.Clear()
    End Sub
    '/////////////////////////////////Tablo//////////////////////////////////////////
    Public Property Tablosu()
        Get
            Return Tablo
        End Get
        Set(ByVal value)
            Tablo = value
        End Set
    End Property
    '/////////////////////////////////Kaydet////////////////////////////////////
    Private Sub Kayit_Click(sender As System.Object, e As System.EventArgs) Handles kayit.Click

        kaydet()
        If Tablo = "FIYATADLARI" Then
            ' Reloads fiyat_isimleri after every click, even when the save failed.
            sdal.hastable_doldur("SELECT ID,AD FROM FIYATADLARI", fiyat_isimleri)
        End If
    End Sub
    Private Sub grd_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles grd.CellEndEdit
        ' the empty row typed into is kept as a new row, and another empty row follows it; Enter moves down to it
        If sTable.DefaultView(e.RowIndex).Row Is yeniSatir AndAlso Convert.ToString(grd(e.ColumnIndex, e.RowIndex).Value) <> "" Then yeniSatir = sTable.Rows.Add() : bos_satira_in(grd, e)
    End Sub
    Private Sub grd_MouseDown(sender As Object, e As EventArgs) Handles grd.MouseDown, grd.DataError
        bos_duzenlemeyi_bitir(grd)
    End Sub
    Private Sub grd_KeyDown(sender As Object, e As KeyEventArgs) Handles grd.KeyDown
        ' Delete leaves the empty row, the place for a new row, as it left the grid's own new row
        If e.KeyCode <> Keys.Delete Then Exit Sub
        For Each r As DataGridViewRow In grd.Rows
            If CType(r.DataBoundItem, DataRowView).Row Is yeniSatir Then r.Selected = False
        Next
    End Sub
    '////////////////////////////////////////Çıkış///////////////////////////////////////
    Private Sub kapat_Click(sender As System.Object, e As System.EventArgs) Handles kapat.Click
        Me.Close()
    End Sub
End Class
