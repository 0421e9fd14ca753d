' Builds the form's two touch grids and handles their presses: a fixed 3-by-5 keypad in tuslar and
' a product grid in ugrp, filled from the STOKARA rows of one stock group. Keypad presses edit the
' text of adetbtn, either appending a character or setting the part after "*"; product presses
' send the row's BARKOD value, held in Tag, to Barkoddan_ara. grup_Click rebuilds the product grid
' for the group id in its sender's Tag, hiding ugrp while it does so. Both builders run under On
' Error Resume Next, so a failing step is skipped and the last error is written to the log once
' the loop ends.
Partial Public Class satisEkrani
    Inherits System.Windows.Forms.Form

#Region "URUN VE NUMARA BUTONLARINI DUZENLE"
    Public Sub numara_tuslarini_duzenle()
        On Error Resume Next
        Dim Row, Column, i, xi As Integer
        Dim Satir As Integer = 3
        Dim Sutun As Integer = 5
        xi = 15
        ' Only the count of entries matters here: the 15 entries give the loop 15 passes. The
        ' values are never read, and each button's face comes from the Select Case on i, so the
        ' table's enumeration order has no effect.
        Dim degerlister As New Hashtable
        tuslar.Visible = False
        degerlister.Add("1", "1")
        degerlister.Add("2", "2")
        degerlister.Add("3", "3")
        degerlister.Add("4", "4")
        degerlister.Add("5", "5")
        degerlister.Add("6", "6")
        degerlister.Add("7", "7")
        degerlister.Add("8", "8")
        degerlister.Add("9", "9")
        degerlister.Add("0", "0")
        degerlister.Add(".", ".")
        degerlister.Add("X", "X")
        degerlister.Add("X0.5", "0.5")
        degerlister.Add("X1.5", "1.5")
        degerlister.Add("XD", "D")
        tuslar.Controls.Clear()
        tuslar.ColumnStyles.Clear()
        tuslar.RowStyles.Clear()
        tuslar.Dock = DockStyle.Fill
        tuslar.ColumnCount = Sutun
        For i = 1 To Sutun
            tuslar.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(SizeType.Percent, 100))
        Next

        tuslar.RowCount = Satir
        For i = 1 To Satir
            tuslar.RowStyles.Add(New System.Windows.Forms.RowStyle(SizeType.Percent, 100))
        Next
        Column = 0
        ' Row starts at -1 because i = 0 passes the i Mod Sutun = 0 test and moves to row 0. For
        ' example, i = 5 starts row 1 at column 0, and i = 14 lands at row 2, column 4.
        Row = -1
        i = 0

        For Each d As Object In degerlister
            Dim xButtons As New Button
            With xButtons
                .Dock = DockStyle.Fill
                .Visible = True
                .Font = New Drawing.Font("Arial", 16, FontStyle.Bold)
                .Margin = New Padding(1, 1, 1, 1)
                .BackColor = Drawing.ColorTranslator.FromHtml("#2e1700")
                .ForeColor = Color.White
                .FlatAppearance.MouseOverBackColor = Color.Black
                .FlatAppearance.MouseDownBackColor = Color.Black
                .FlatStyle = FlatStyle.Flat
                .Margin = New Padding(0, 0, 0, 0)
                ' The resulting grid is: row 0 is 7 8 9 . *, row 1 is 4 5 6 0.5 1.5, and row 2 is
                ' 1 2 3 0, then D or the price key.
                Select Case i
                    Case 0
                        .Text = CInt(7)
                        .Tag = 7
                        .Name = "b7"
                    Case 1
                        .Text = CInt(8)
                        .Tag = 8
                        .Name = "b8"
                    Case 2
                        .Text = CInt(9)
                        .Tag = 9
                        .Name = "b9"
                    Case 3
                        .Text = "."
                        .Tag = "."
                        .Name = "bn"
                    Case 4
                        .Text = "*"
                        .Tag = "*"
                        .Name = "by"
                    Case 5
                        .Text = CInt(4)
                        .Tag = 4
                        .Name = "b4"
                    Case 6
                        .Text = CInt(5)
                        .Tag = 5
                        .Name = "b5"
                    Case 7
                        .Text = CInt(6)
                        .Tag = 6
                        .Name = "b6"
                    Case 8
                        .Text = CDbl(0.5)
                        .Tag = 0.5
                        .Name = "b05"
                    Case 9
                        .Text = CDbl(1.5)
                        .Tag = 1.5
                        .Name = "b15"
                    Case 10
                        .Text = CInt(1)
                        .Tag = 1
                        .Name = "b1"
                    Case 11
                        .Text = CInt(2)
                        .Tag = 2
                        .Name = "b2"
                    Case 12
                        .Text = CInt(3)
                        .Tag = 3
                        .Name = "b3"
                    Case 13
                        .Text = CInt(0)
                        .Tag = 0
                        .Name = "b0"
                    Case 14
                        ' In restaurant mode the last key is "D". Otherwise it shows the localized
                        ' "fiyatsor" text and carries Tag "F", but it keeps the name bD either
                        ' way.
                        If RESTORANTMI = True Then
                            .Text = "D"
                            .Tag = "D"
                            .Name = "bD"
                        Else
                            .Text = dil_Sec.MsgBox_Mesaj(Me, "fiyatsor")
                            .Tag = "F"
                            .Name = "bD"
                        End If
                End Select
            End With
            If (i Mod Sutun = 0) Then
                Column = 0
                Row = Row + 1
            End If
            tuslar.Controls.Add(xButtons, Column, Row)
            Column = Column + 1
            i = i + 1
            xButtons.NotifyDefault(False)
            ' The handler is attached to MouseDown, not Click, so it fires as soon as the key is
            ' pressed.
            AddHandler xButtons.MouseDown, AddressOf Me.tuslar_Click
        Next
        tuslar.Visible = True

        ' Err keeps the most recent error raised while Resume Next skipped failing lines, so at
        ' most one log line is written per call.
        If Err.Number <> 0 Then
            Dim log As New Errorr
            log.WriteLog(Me.Name & "_numaratuslarini_duzenle" & Err.Description, "")
        End If
        Err.Clear()
    End Sub
    Private Sub tuslar_Click(sender As Object, e As EventArgs)
        ' Digits, ".", "*" and the "F" key append their Tag. The 0.5, 1.5 and D keys instead set
        ' the multiplier: "3*2" plus 1.5 gives "3*1.5", and "4" plus D gives "1*D".
        If sender.Name <> "b05" And sender.Name <> "b15" And sender.tag.ToString <> "D" Then
            adetbtn.Text = adetbtn.Text & sender.tag
        ElseIf InStr(adetbtn.Text, "*") > 0 Then
            ' Everything after the first "*" is dropped and replaced with the pressed key's text.
            Dim xY() = Split(adetbtn.Text, "*")
            adetbtn.Text = xY(0) & "*" & sender.text
        Else
            adetbtn.Text = "1*" & sender.text
        End If
        adet.Focus()
    End Sub
    Private Sub grup_Click(sender As Object, e As EventArgs)
        ugrp.Visible = False
        ' The sender's Tag holds the group id and is converted to Integer when passed. Hiding ugrp
        ' around the rebuild keeps the grid from being shown while it is half filled.
        urun_duzenle(sender.tag)
        ugrp.Visible = True
        adet.Focus()
    End Sub
    ''' <summary>
    ''' One row of sagPanel is collapsed to zero height and the other takes all the remaining space.
    ''' Both indexes must exist in sagPanel.RowStyles.
    ''' </summary>
    Private Sub sag_Panel_duzenle(gizlenecek As Integer, acilacak As Integer)
        sagPanel.RowStyles(gizlenecek) = New System.Windows.Forms.RowStyle(SizeType.Absolute, 0)
        sagPanel.Height = satisPanel.Height
        sagPanel.RowStyles(acilacak) = New System.Windows.Forms.RowStyle(SizeType.Percent, 100)
        adet.Focus()
    End Sub
    Public Sub urun_duzenle(ByVal STOKGRUPID As Integer)
        On Error Resume Next
        Dim DAL As New DAL
        Dim bsn As New bsn
        Dim renk As New renk
        Dim Row, Column, i, k As Integer
        ' Only the first 100 rows are loaded. The columns are read by position below: 0 is BARKOD,
        ' 1 is ADI, 2 and 3 are the colours, and RESIM is read by name.
        Dim STOK_TABLO As String = "SELECT TOP 100 BARKOD,ADI,ZEMINRENGI,MOUSERENGI,RESIM FROM STOKARA  WHERE STOKGRUPID = " & STOKGRUPID
        Dim aktarColon As DataTable = DAL.data_table(STOK_TABLO, "STOK")
        Dim USATIR As Integer = aktarColon.Rows.Count
        ugrp.Visible = False
        kontrolleri_birak(ugrp)
        ugrp.Controls.Clear()
        ugrp.ColumnStyles.Clear()
        ugrp.RowStyles.Clear()
        ugrp.Dock = DockStyle.Fill
        ' The returned text is split on "-". The first part becomes the column count and the
        ' second becomes the row count.
        Dim USATIRSTUN() = Split(bsn.enBuyukOrtakBolen(USATIR), "-")
        Dim Sutun As Integer = USATIRSTUN(0).ToString
        Dim Satir As Integer = USATIRSTUN(1).ToString
        ugrp.ColumnCount = Sutun
        For i = 1 To Sutun
            ugrp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(SizeType.Percent, 100))
        Next

        ugrp.RowCount = Satir
        For i = 1 To Satir
            ugrp.RowStyles.Add(New System.Windows.Forms.RowStyle(SizeType.Percent, 100))
        Next
        Column = 0
        ' The same row -1 start as in the keypad, driven by k Mod Sutun, puts the first product at
        ' row 0.
        Row = -1

        For k = 0 To aktarColon.Rows.Count - 1
            Dim xButtons As New Button
            Dim urunLabel As New Label
            With xButtons
                .Dock = DockStyle.Fill
                .Visible = True
                .Font = New Drawing.Font("Arial", 9, FontStyle.Bold)
                .Text = aktarColon.Rows(k).Item(1)
                .Tag = aktarColon.Rows(k).Item(0)
                .Margin = New Padding(1, 1, 1, 1)
                ' The background and mouse-over colours are passed as text from ZEMINRENGI and
                ' MOUSERENGI.
                renk.butonRenklendir(xButtons, aktarColon.Rows(k).Item(2).ToString, aktarColon.Rows(k).Item(3).ToString)
                .Margin = New Padding(0, 0, 0, 0)
            End With
            If (k Mod Sutun = 0) Then
                Column = 0
                Row = Row + 1
            End If
            ugrp.Controls.Add(xButtons, Column, Row)
            ' A picture is used only when RESIM is not null and names an existing file. The
            ' button's own text is then cleared, and the product name is shown in a black strip
            ' laid over the bottom of the picture.
            If IsDBNull(aktarColon.Rows(k).Item("RESIM")) = False Then
                If System.IO.File.Exists(aktarColon.Rows(k).Item("RESIM")) Then
                    xButtons.BackgroundImage = Image.FromFile(aktarColon.Rows(k).Item("RESIM"))
                    xButtons.BackgroundImageLayout = ImageLayout.Stretch
                    xButtons.BackColor = Color.White
                    urunLabel.Visible = True
                    urunLabel.AutoSize = False
                    ' The label copies the button's Tag, so a press on the strip reaches
                    ' urun_Click with the same barcode.
                    urunLabel.Tag = xButtons.Tag
                    urunLabel.TextAlign = ContentAlignment.MiddleCenter
                    urunLabel.Size = New Size(xButtons.Width - 2, 25)
                    urunLabel.Text = xButtons.Text
                    urunLabel.Location = New Point(1, xButtons.Height - urunLabel.Height - 1)
                    urunLabel.BackColor = Color.Black
                    urunLabel.ForeColor = Color.White
                    urunLabel.Font = New Font("Arial", 11, FontStyle.Bold)
                    xButtons.Text = ""
                    xButtons.Controls.Add(urunLabel)
                End If
            End If

            Column = Column + 1
            ' Both handlers are attached even when no picture is used. In that case the label is
            ' never added to the button, so it never receives presses.
            AddHandler urunLabel.MouseDown, AddressOf Me.urun_Click
            AddHandler xButtons.MouseDown, AddressOf Me.urun_Click
        Next
        ugrp.Visible = True
        If Err.Number <> 0 Then
            Dim log As New Errorr
            log.WriteLog(Me.Name & "_urun_duzenle" & Err.Description, "")
        End If
        Err.Clear()
    End Sub
    Private Sub urun_Click(sender As Object, e As EventArgs)
        ' The Tag text, which is the row's BARKOD value, is the lookup key. Focus then returns to
        ' adet so typing continues there.
        Barkoddan_ara(sender.tag.ToString, 0, "", True)
        adet.Focus()
    End Sub
#End Region
    ''' <summary>
    ''' The card number is set on cariBilgileri. The customer is shown only when CARIID comes back
    ''' greater than 0; otherwise the earlier selection stays. adet is cleared in both cases.
    ''' </summary>
    Private Sub musteribul(kartno As String)
        Dim bilgi As New cariBilgileri
        bilgi.KARTNO = kartno
        If bilgi.CARIID > 0 Then
            musteri_Sec.Tag = bilgi.CARIID
            musteri_Sec.Text = bilgi.CARIADI
        End If
        adet.Text = ""
        adet.Focus()
    End Sub
End Class
