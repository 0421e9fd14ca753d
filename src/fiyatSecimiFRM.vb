''' <summary>
''' Shows one red button for each row of FIYATADLARI and lets the user pick one. Load places the
''' form at a fixed point, applies the language settings and builds the buttons. A click stores the
''' chosen ID, prefixed with "FIYAT", in genleDegiskenler.personel_fiyat_ADI and closes the form.
''' </summary>
Public Class fiyatSecimiFRM
    Public fiyatid As Integer

    Private Sub fiyatSecimiFRM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dal As New DAL
        Dim dil As New Language
        Me.Location = New System.Drawing.Point(80, 120)
        dil.dilSecimi(Me)
        fiyatlari_listele()
    End Sub

    Private Sub fiyatlari_listele()
        ' Errors don't stop the build. The last one is logged after the loop.
        On Error Resume Next
        Dim dal As New DAL
        Dim kolon, satir As Integer
        Dim boyutlar() As String
        Dim fs As New bsn
        Dim ks As Integer
        Dim rg As New renk
        Dim rs As Integer
        Dim dt As DataTable
        Dim sorgu As String = "SELECT ID,AD FROM FIYATADLARI"
        dt = dal.data_table(sorgu, "FIYTASEC")
        ks = dt.Rows.Count + 1
        ' The panel stays hidden while it is cleared and refilled, so a half-built grid is never
        ' shown.
        ugrp.Visible = False
        ugrp.Controls.Clear()
        ugrp.ColumnStyles.Clear()
        ugrp.RowStyles.Clear()
        ugrp.Dock = DockStyle.Fill
        ugrp.CellBorderStyle = TableLayoutPanelCellBorderStyle.None
        ' The column and row counts arrive as one "columns-rows" string, split on the dash.
        boyutlar = Split(fs.enBuyukOrtakBolen(ks), "-")
        kolon = boyutlar(0).ToString
        rs = boyutlar(1).ToString
        ugrp.ColumnCount = kolon
        For i As Integer = 1 To kolon
            ugrp.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100.0F))
        Next
        ugrp.RowCount = rs
        For i As Integer = 1 To rs
            ugrp.RowStyles.Add(New RowStyle(SizeType.Percent, 100.0F))
        Next
        Dim k As Integer = 0
        Dim r As Integer = -1
        Dim b As Button
        For i As Integer = 0 To dt.Rows.Count - 1
            b = New Button
            With b
                .FlatStyle = System.Windows.Forms.FlatStyle.Flat
                .ForeColor = Color.White
                .BackColor = Color.Red
                .FlatAppearance.MouseOverBackColor = Color.Black
                .FlatAppearance.MouseDownBackColor = Color.Black
                .Dock = DockStyle.Fill
                .Visible = True
                .Font = New Font("Arial", 12, FontStyle.Bold)
                ' Each button shows the AD column, and its Tag keeps the ID that not_click reads.
                .Text = dt.Rows(i).Item(1)
                .Tag = dt.Rows(i).Item(0)
                .Margin = New Padding(0, 0, 0, 0)
            End With
            ' A new row starts whenever i is a multiple of kolon. With kolon = 3, rows 0 to 4 land
            ' at (0,0), (1,0), (2,0), (0,1) and (1,1).
            If ((i Mod kolon = 0) Or i = 0) Then
                k = 0
                r += 1
            End If
            ugrp.Controls.Add(b, k, r)
            k += 1
            RemoveHandler b.Click, AddressOf not_click
            AddHandler b.Click, AddressOf not_click
        Next
        ugrp.Visible = True
        If Err.Number <> 0 Then
            Dim hata As New Errorr
            hata.WriteLog(Me.Name + "fiyatlari_listele" + Err.Description, "")
        End If
        Err.Clear()
    End Sub
    Private Sub not_click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim b As New Button


        b = sender
        ' A Tag of 2 gives "FIYAT2".
        genleDegiskenler.personel_fiyat_ADI = "FIYAT" & b.Tag
        Me.Close()
    End Sub
End Class
