' Builds the grid of group buttons. It loads the STOKGRUP rows flagged KISAYOL=1 through DAL and
' picks one column for each started dozen of rows, then sets a row count that fits them all. It
' rebuilds the grp table layout with equal percent-sized columns and rows, and widens anapanel's
' third column to match the column count and screen width. It then adds one colored button per
' group, wires each to grup_Click and loads the first group's products through urun_duzenle.
' Because of On Error Resume Next, a failing step does not stop the run; the last error is logged
' at the end.
Partial Public Class satisEkrani
    Inherits System.Windows.Forms.Form

    Sub gruplari_duzenle()
        ' Any failing statement is skipped and the loop keeps going; the error is only inspected
        ' after grp is shown again.
        On Error Resume Next

        Dim satirsayisi As Integer
        Dim sutunsayisi As Integer
        Dim sayac As Integer
        Dim i As Integer
        Dim kolon As Integer

        Dim renklendir As renk
        renklendir = New renk
        Dim islem As DAL
        Dim sorgu As String
        Dim gelen_veri As DataTable
        islem = New DAL
        sorgu = "SELECT ID, ADI,ZEMINRENGI,MOUSERENGI FROM STOKGRUP WHERE KISAYOL=1"
        gelen_veri = islem.data_table(sorgu, "STOKGRUP")
        '--- sütün sayısı hesaplamaları
        satirsayisi = gelen_veri.Rows.Count

        ' For example, 13 rows gives 2 columns, and 13 \ 2 = 6 is rounded up to 7 because 6 * 2 <
        ' 13.
        Select Case satirsayisi
            Case 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12
                sutunsayisi = 1
                kolon = satirsayisi
            Case 13, 14, 15, 16, 17, 18, 19, 20, 21, 22, 23, 24
                sutunsayisi = 2
                kolon = satirsayisi \ 2
                If kolon * 2 < satirsayisi Then
                    kolon = kolon + 1
                End If
            Case 25, 26, 27, 28, 29, 30, 31, 32, 33, 34, 35, 36
                sutunsayisi = 3
                kolon = satirsayisi \ 3
                If kolon * 3 < satirsayisi Then
                    kolon = kolon + 1
                End If
            Case 37, 38, 39, 40, 41, 42, 43, 44, 45, 46, 47, 48
                sutunsayisi = 4
                kolon = satirsayisi \ 4
                If kolon * 4 < satirsayisi Then
                    kolon = kolon + 1
                End If

            ' This branch covers zero rows and more than 48 rows. With 0 rows, both counts become
            ' 0; with 50 rows, ceiling(50/12) gives 5 columns and 10 rows.
            Case Else
                sutunsayisi = Math.Ceiling(satirsayisi / 12)
                kolon = Math.Ceiling(satirsayisi / Math.Max(sutunsayisi, 1))
        End Select

        'butonların boyut ayarlamaları
        grp.Visible = False
        kontrolleri_birak(grp)
        grp.Controls.Clear()
        grp.ColumnStyles.Clear()
        grp.RowStyles.Clear()

        grp.Dock = DockStyle.Fill
        grp.ColumnCount = sutunsayisi

        ' At a screen width of 1024, the group column gets narrower fixed widths than at any other
        ' width.
        If genleDegiskenler.secren_w = 1024 Then
            Select Case sutunsayisi
                Case 1
                    Me.anapanel.ColumnStyles(2).Width = 90
                Case 2
                    Me.anapanel.ColumnStyles(2).Width = 160
                Case Else
                    Me.anapanel.ColumnStyles(2).Width = 240
            End Select
        Else
            Select Case sutunsayisi
                Case 1
                    Me.anapanel.ColumnStyles(2).Width = 120
                Case 2
                    Me.anapanel.ColumnStyles(2).Width = 240
                Case Else
                    Me.anapanel.ColumnStyles(2).Width = 300
            End Select
        End If

        'sütün/kolon sayısı
        For i = 1 To sutunsayisi Step 1
            grp.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100))
        Next

        'satır sayısı
        grp.RowCount = kolon

        For i = 1 To kolon Step 1
            grp.RowStyles.Add(New RowStyle(SizeType.Percent, 100))
        Next

        sayac = 0
        ' From here kolon is the current row index, not the row count; starting at -1 makes the
        ' first button land on row 0.
        kolon = -1

        'Burada butonlar yaratılıyor ve özellikleri atanıyor.
        Dim buton As Button
        Dim j As Integer
        For j = 0 To gelen_veri.Rows.Count - 1
            buton = New System.Windows.Forms.Button
            ' Buton özellikleri ayarlanmaktadır.
            With buton
                .Dock = DockStyle.Fill
                .Visible = True
                .Font = New Font("Arial", 9, FontStyle.Bold)
                ' Column 1 (ADI) is the caption, and column 0 (ID) is both Tag and Name, which
                ' urun_duzenle receives.
                .Text = gelen_veri.Rows(j)(1)
                .Tag = gelen_veri.Rows(j)(0) ' stok kartına bağlantıyı tag den yapıyoruz
                .Name = gelen_veri.Rows(j)(0)
                .TextAlign = ContentAlignment.MiddleCenter
                .Margin = New System.Windows.Forms.Padding(0, 0, 0, 0)
            End With
            renklendir.butonRenklendir(buton, gelen_veri.Rows(j)(2).ToString, gelen_veri.Rows(j)(3).ToString)
            ' A new row starts every sutunsayisi buttons; with 3 columns, j = 0, 3 and 6 open rows
            ' 0, 1 and 2.
            If j Mod sutunsayisi = 0 Then
                sayac = 0
                kolon = kolon + 1

            End If
            grp.Controls.Add(buton, sayac, kolon)
            sayac = sayac + 1
            AddHandler buton.MouseDown, AddressOf grup_Click
            ' Only the first group's products are loaded up front.
            If j = 0 Then
                urun_duzenle(buton.Tag)
            End If
        Next
        grp.Visible = True
        ' A nonzero Err.Number here means some earlier step failed, and only that last error is
        ' written.
        If Err.Number Then
            Dim hata As New Errorr
            hata.WriteLog(Me.Name + "_gruplari_duzenle" + Err.Description, "")
        End If
        Err.Clear()
    End Sub

End Class
