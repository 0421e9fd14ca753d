''' <summary>
''' Draws a live floor plan of tables and lets staff pick a table or rearrange the layout.
''' masalari_duz reads the child locations of LOKASYONID from the database and builds one tab per
''' location. On each tab, every table becomes a Button with child labels for chairs, minutes open,
''' remaining amount and customer name, and a side TableLayoutPanel shows counts per location and
''' overall. It runs on Load, on every Timer1 tick and when a progress bar is clicked. Clicks on any
''' table part go to masa_Click, which acts on olay_Ne and sets the global active-table values.
''' Ctrl+F10/F11 put the selected tab's buttons into move or resize mode through the shared btn,
''' ptX/ptY, drag and _mouseDown fields, Ctrl+F12 writes every button's geometry back to LOKASYON
''' and rebuilds, and Ctrl+F9 arranges the buttons in a grid.
''' </summary>
Public Class masalarFrm
    ''' <summary>
    ''' Chosen by the caller through olay_Ne. masa_Click acts only on Satisa_Git and
    ''' Satisa_masaNo_ver, so in Tasarim a click on an available table does nothing.
    ''' </summary>
    Enum masa_acilisi_ne
        Tasarim = 0
        Satisa_Git = 1
        Satisa_masaNo_ver = 2
    End Enum
    ''' <summary>
    ''' The button being moved or resized, set by both MouseDown handlers and read by the MouseMove
    ''' handlers.
    ''' </summary>
    Dim btn As Button
    ''' <summary>
    ''' Cursor offset inside the button at the moment of the press, so the grabbed point stays under
    ''' the cursor while moving.
    ''' </summary>
    Dim ptX, ptY As Integer
    ''' <summary>
    ''' True from a left press until release while in move mode; MouseMove only moves the button
    ''' while it is set.
    ''' </summary>
    Dim drag As Boolean = False
    ''' <summary>
    ''' True between press and release in resize mode; while set, the button's size follows the
    ''' cursor.
    ''' </summary>
    Dim _mouseDown As Boolean = False
    ''' <summary>
    ''' Shared scratch values. masalari_duz uses them for each table's geometry and then for chair
    ''' offsets, and the Ctrl+F12 save loop uses them for the values it writes. otomatikdiz declares
    ''' its own local h.
    ''' </summary>
    Dim x As Integer, y As Integer, w As Integer, h As Integer
    ''' <summary>
    ''' Public so the opener can set it before showing the form; the design shortcuts set Tasarim
    ''' and Ctrl+F12 sets Satisa_Git.
    ''' </summary>
    Public olay_Ne As masa_acilisi_ne
    ''' <summary>
    ''' Set only by kapat_click, so the sifre dialog in FormClosed appears only when the form was
    ''' closed through the red close control.
    ''' </summary>
    Dim sifreyi_ac As Boolean

    ''' <summary>
    ''' The optional parameters let this run both as a Click handler for the progress bars and as a
    ''' direct call. With On Error Resume Next, a failing statement is skipped and building goes on,
    ''' and one log entry with the last error is written at the end.
    ''' </summary>
    Private Sub masalari_duz(Optional sender As Object = Nothing, Optional e As EventArgs = Nothing)
        On Error Resume Next
        Dim lokasyonNO As String, lokasyonAdi As String
        Dim dolukisi As Integer
        Dim data_nodes, data_lokasyon As New DataTable
        Dim _renk As New renk
        Dim toplammasa As Label = New Label
        Dim dolumasa As Label = New Label
        Dim BOSKISI As Label = New Label
        Dim kapat_ac_text As Label = New Label
        Dim bosmasa As Integer
        Dim DAL As New DAL
        ' Filled below with today's reservations for the current hour, keyed by table ID. A key
        ' match turns that table's name red.
        Dim siparisHash As New Hashtable
        ' Everything is rebuilt from the database on each call, and the old controls with their
        ' fonts and pictures are released. Unsaved drag or resize changes are lost on the next call.
        kontrolleri_birak(dolubosPanel)
        kontrolleri_birak(dizilim)
        ' The counters live in label Text and are read back with CInt, so they must start at
        ' numeric text.
        toplammasa.Text = 0
        BOSKISI.Text = 0
        dolumasa.Text = 0

        ' Matches reservations dated today whose SAAT text equals the current hour number; at
        ' 14:35, for example, SAAT must be '14'.
        DAL.hastable_doldur("SELECT MASAID, KISI + '~' +  TELEFON FROM REZERVASYON  WHERE DATEPART(YEAR, TARIH)  =" & DateTime.Now.Year() _
                & " AND DATEPART(MONTH, TARIH)  =" & DateTime.Now.Month() & " AND DATEPART(DAY, TARIH)  =" & DateTime.Now.Day() _
                & " AND (SAAT = '" & Microsoft.VisualBasic.DateAndTime.Hour(Now) & "')", siparisHash)

        ' On the waiter screen, locations with TIP 1 are left out.
        If GARSONEKRANI = False Then
            data_lokasyon = DAL.data_table("SELECT ID,USTID,ADI FROM LOKASYON WHERE USTID=" & LOKASYONID & " ORDER BY TIP, ADI", "Tablo")
        Else
            data_lokasyon = DAL.data_table("SELECT ID,USTID,ADI FROM LOKASYON WHERE USTID=" & LOKASYONID & " AND TIP<> 1  ORDER BY TIP, ADI", "Tablo")
        End If

        Dim SatirTopla As Integer = data_lokasyon.Rows.Count

        dolubosPanel.ColumnStyles.Clear()
        dolubosPanel.RowStyles.Clear()
        dolubosPanel.Dock = DockStyle.Fill

        Dim Satir As Integer
        ' Three rows per location: title, counts, progress bar. With 2 locations this reserves
        ' rows 0 to 5, and nine more rows are added after the loop for the totals and the close
        ' control.
        For Satir = 1 To SatirTopla * 3
            dolubosPanel.RowStyles.Add(New RowStyle(SizeType.Percent, 100))
        Next
        Dim liste As Integer
        For Satir = 0 To data_lokasyon.Rows.Count - 1
            Dim dizilim_sayfasi As New TabPage
            Dim noproges As New ProgressBar
            Dim lokasyon_baslik, kasalar As New Label
            dizilim.TabPages.Add(dizilim_sayfasi)

            dizilim_sayfasi.AutoScroll = True
            ' The tab Name carries the location ID. The trailing spaces widen the tab header.
            dizilim_sayfasi.Name = data_lokasyon.Rows(Satir).Item("ID")
            dizilim_sayfasi.Text = data_lokasyon.Rows(Satir).Item("ADI") & "                "
            dizilim_sayfasi.BackColor = Color.White

            ' topla(0) counts the tables in this location and topla(1) counts those with an open
            ' bill.
            Dim topla(2) As Integer
            topla(0) = 0
            topla(1) = 0

            lokasyonAdi = data_lokasyon.Rows(Satir).Item("ADI")
            lokasyonNO = data_lokasyon.Rows(Satir).Item("ID")
            ' The RIGHT OUTER JOIN keeps every child of this location even with no GECICIBASLIK
            ' row, so free tables come back with NULL TARIH, TUTAR, KISI, GARSON and CARIADI.
            ' TUTAR here is the unpaid remainder, TUTAR minus ODENEN.
            Dim Data_site As String = "SELECT  LOKASYON.ID, LOKASYON.USTID, LOKASYON.ADI, LOKASYON.ZEMINRENGI, LOKASYON.MOUSERENGI, LOKASYON.KISISAYISI, LOKASYON.X, LOKASYON.Y, LOKASYON.W, LOKASYON.H, LOKASYON.TIP, GECICIBASLIK.TARIH, GECICIBASLIK.TUTAR - GECICIBASLIK.ODENEN AS TUTAR, GECICIBASLIK.KISI, CARI_1.ADI AS GARSON, GECICIBASLIK.NOTU, CARI.ADI AS CARIADI FROM CARI INNER JOIN GECICIBASLIK ON CARI.ID = GECICIBASLIK.CARIID LEFT OUTER JOIN CARI AS CARI_1 ON GECICIBASLIK.PERSONELID = CARI_1.ID RIGHT OUTER JOIN LOKASYON ON GECICIBASLIK.MASAID = LOKASYON.ID WHERE(lokasyon.ustId = " &
               data_lokasyon.Rows(Satir).Item("ID") & ") ORDER BY LOKASYON.ID"

            data_nodes = DAL.data_table(Data_site, "Tablo")
            For Satir1 = 0 To data_nodes.Rows.Count - 1
                Dim panel_01 As New Button
                Dim Label_lokasyon As New Label
                Dim lblMasaYerSayisi As New Label
                Dim Label4 As New Label
                Dim zemin_rengi As String = data_nodes.Rows(Satir1).Item("ZEMINRENGI")
                Dim mouse_rengi As String = data_nodes.Rows(Satir1).Item("ZEMINRENGI")
                Dim yzSayisi As String = data_nodes.Rows(Satir1).Item("KISISAYISI")

                ' A NULL column gives an empty string here, so missing geometry falls back to
                ' position 0,0 and size 300 by 79.
                If (data_nodes.Rows(Satir1).Item("X").ToString & "") = "" Then
                    x = 0
                Else
                    x = data_nodes.Rows(Satir1).Item("X").ToString
                End If
                If (data_nodes.Rows(Satir1).Item("Y").ToString & "") = "" Then
                    y = 0
                Else
                    y = data_nodes.Rows(Satir1).Item("Y").ToString
                End If
                If (data_nodes.Rows(Satir1).Item("W").ToString & "") = "" Then
                    w = 300
                Else
                    w = data_nodes.Rows(Satir1).Item("W").ToString
                End If
                If (data_nodes.Rows(Satir1).Item("H").ToString & "") = "" Then
                    h = 79
                Else
                    h = data_nodes.Rows(Satir1).Item("H").ToString
                End If

                panel_01.Location = New Point(x, y)
                panel_01.Height = h
                panel_01.Width = w
                panel_01.Margin = New Padding(0, 0, 0, 0)
                panel_01.Name = data_nodes.Rows(Satir1).Item("ID")
                panel_01.Font = New Font("Arial", 9, FontStyle.Regular)
                ' The waiter's name is shown in the bottom-right corner, and it stays empty for a
                ' free table.
                panel_01.Text = data_nodes.Rows(Satir1).Item("GARSON").ToString

                panel_01.TextAlign = ContentAlignment.BottomRight


                topla(0) = topla(0) + 1
                Dim kisiAdede As String
                ' A NULL KISI marks a free table. Otherwise dolukisi holds the guest count,
                ' kisiAdede holds the minutes since TARIH (for example "45" for a bill opened 45
                ' minutes ago), and the guests are added to BOSKISI.
                If IsDBNull(data_nodes.Rows(Satir1).Item("KISI")) Then
                    dolukisi = 0
                    kisiAdede = ""
                Else
                    dolukisi = data_nodes.Rows(Satir1).Item("KISI")
                    kisiAdede = DateDiff(DateInterval.Minute, data_nodes.Rows(Satir1).Item("TARIH"), Now)
                    topla(1) = topla(1) + 1
                    BOSKISI.Text = CInt(BOSKISI.Text) + data_nodes.Rows(Satir1).Item("KISI").ToString
                End If
                ' Every clickable part of a table gets the same Tag, "location :
                ' table~locationID~tableID", so masa_Click can split whichever part was clicked.
                ' For example "Hall : A1~3~17" gives ID 17.
                panel_01.Tag = lokasyonAdi & " : " & data_nodes.Rows(Satir1).Item("ADI") & "~" & lokasyonNO & "~" & data_nodes.Rows(Satir1).Item("ID")
                _renk.butonRenklendir(panel_01, zemin_rengi, mouse_rengi)
                AddHandler panel_01.Click, AddressOf masa_Click

                dizilim_sayfasi.Controls.Add(panel_01)
                ' Centres the 75-pixel table drawing vertically: a height of 79 gives 2, and a
                ' height of 100 gives 12.
                Dim say As Integer = (panel_01.Height - 75) \ 2

                Label_lokasyon.Location = New Point(2, say)
                Label_lokasyon.Width = 75
                Label_lokasyon.Height = 75
                Label_lokasyon.Tag = lokasyonAdi & " : " & data_nodes.Rows(Satir1).Item("ADI") & "~" & lokasyonNO & "~" & data_nodes.Rows(Satir1).Item("ID")
                Label_lokasyon.Text = data_nodes.Rows(Satir1).Item("ADI")

                ' Tables reserved for this hour get a red name and a tooltip that shows the two
                ' reservation fields on separate lines.
                If (siparisHash.ContainsKey(data_nodes.Rows(Satir1).Item("ID"))) Then
                    Label_lokasyon.ForeColor = Color.Red
                    ToolTip1.SetToolTip(Label_lokasyon, siparisHash(data_nodes.Rows(Satir1).Item("ID")).ToString.Replace("~", vbNewLine))
                    ToolTip1.ShowAlways = True
                End If
                ' Font size follows name length: under 4 characters gets 16 pt, exactly 4 gets 12
                ' pt, and anything longer gets 9 pt.
                If data_nodes.Rows(Satir1).Item("ADI").ToString.Length < 4 Then
                    Label_lokasyon.Font = New Font("Arial", 16, FontStyle.Bold)
                ElseIf data_nodes.Rows(Satir1).Item("ADI").ToString.Length = 4 Then
                    Label_lokasyon.Font = New Font("Arial", 12, FontStyle.Bold)
                Else
                    Label_lokasyon.Font = New Font("Arial", 9, FontStyle.Bold)
                End If

                Label_lokasyon.TextAlign = ContentAlignment.MiddleCenter
                ' TIP "2" draws a round table with chairs on a circle. Every other type draws a
                ' rectangular table with chairs on its top and bottom edges.
                If data_nodes.Rows(Satir1).Item("TIP").ToString = "2" Then
                    Label_lokasyon.Image = Image.FromFile(resim_yolu & "yuvarlak_Masa.png")
                    panel_01.Controls.Add(Label_lokasyon)
                    AddHandler Label_lokasyon.Click, AddressOf masa_Click
                    ' Whole degrees per seat by integer division. 6 seats give 60°, while 7 seats
                    ' give 51°, so the last seat lands at 357°.
                    Dim acYu As Integer = 360 \ data_nodes.Rows(Satir1).Item("KISISAYISI")
                    For i = 1 To data_nodes.Rows(Satir1).Item("KISISAYISI")
                        Dim lokasyon_masayeri As New Label

                        ' 6.28 turns degrees into radians, and each chair sits 27 px from an
                        ' offset of 30,30. For seat 1 of 4 the angle is 90°, so x=27, y=0 and the
                        ' chair goes to 57,30.
                        Dim dereceAcısı As Double = 6.28 * (i * acYu) / 360
                        x = Math.Sin(dereceAcısı) * 27

                        y = Math.Cos(dereceAcısı) * 27

                        lokasyon_masayeri.Width = 13
                        lokasyon_masayeri.Height = 13
                        lokasyon_masayeri.BackColor = Color.Black
                        lokasyon_masayeri.Tag = lokasyonAdi & " : " & data_nodes.Rows(Satir1).Item("ADI") & "~" & lokasyonNO & "~" & data_nodes.Rows(Satir1).Item("ID")
                        lokasyon_masayeri.Location = New Point(x + 30, y + 30)
                        ' Seats 1 to dolukisi get the filled image and the rest the empty one; for
                        ' example, 3 guests at a 6-seat table fill seats 1 to 3.
                        If dolukisi >= i Then
                            lokasyon_masayeri.Image = Image.FromFile(resim_yolu & "doluSandalye.png")
                        Else
                            lokasyon_masayeri.Image = Image.FromFile(resim_yolu & "bosSandalye.png")
                        End If
                        lokasyon_masayeri.ImageAlign = ContentAlignment.MiddleCenter
                        Label_lokasyon.Controls.Add(lokasyon_masayeri)
                        AddHandler lokasyon_masayeri.Click, AddressOf masa_Click
                    Next
                Else
                    Label_lokasyon.Image = Image.FromFile(resim_yolu & "dikdortgen_Masa.png")
                    panel_01.Controls.Add(Label_lokasyon)
                    AddHandler Label_lokasyon.Click, AddressOf masa_Click
                    Dim bosluk_sol As Integer = 0
                    Dim sayac As Integer = 1
                    Dim artas As Integer
                    ' artas is the gap between chairs along one side for KISISAYISI\2 chairs per
                    ' side. With 4 seats: (75-26)\3+1 = 17. A single seat uses 32, which centres
                    ' the 13-pixel chair in 75.
                    If data_nodes.Rows(Satir1).Item("KISISAYISI") = 1 Then
                        artas = 32
                    Else
                        artas = ((75 - (13 * (data_nodes.Rows(Satir1).Item("KISISAYISI") \ 2))) \ ((data_nodes.Rows(Satir1).Item("KISISAYISI") \ 2) + 1)) + 1

                    End If

                    For i = 1 To data_nodes.Rows(Satir1).Item("KISISAYISI")
                        Dim lokasyon_masayeri As New Label

                        lokasyon_masayeri.Width = 13
                        lokasyon_masayeri.Height = 13
                        lokasyon_masayeri.BackColor = Color.Black
                        lokasyon_masayeri.Tag = lokasyonAdi & " : " & data_nodes.Rows(Satir1).Item("ADI") & "~" & lokasyonNO & "~" & data_nodes.Rows(Satir1).Item("ID")

                        ' Extra left shift for each chair pair, growing by the chair width of 13.
                        ' Above seat 10 it keeps the last value, 52.
                        If i = 1 Or i = 2 Then
                            bosluk_sol = 0
                        ElseIf i = 3 Or i = 4 Then
                            bosluk_sol = 13
                        ElseIf i = 5 Or i = 6 Then
                            bosluk_sol = 26
                        ElseIf i = 7 Or i = 8 Then
                            bosluk_sol = 39
                        ElseIf i = 9 Or i = 10 Then
                            bosluk_sol = 52
                        End If

                        ' Odd seats go on the bottom row (y 61) and even seats on the top row (y
                        ' 2). sayac moves on only after an even seat, so seats 1 and 2 share a
                        ' column, then 3 and 4. With 4 seats the columns are at 17 and 17*2+13 =
                        ' 47. The filled and empty branches place chairs the same way and differ
                        ' only in the image.
                        If dolukisi >= i Then
                            If i Mod 2 = 0 Then
                                If sayac = 1 Then
                                    lokasyon_masayeri.Location = New Point((artas * sayac), 2)
                                Else
                                    lokasyon_masayeri.Location = New Point((artas * sayac + bosluk_sol), 2)
                                End If

                                lokasyon_masayeri.Image = Image.FromFile(resim_yolu & "doluSandalye.png")
                                sayac = sayac + 1
                            Else
                                If sayac = 1 Then
                                    lokasyon_masayeri.Location = New Point((artas * sayac), 61)
                                Else
                                    lokasyon_masayeri.Location = New Point((artas * sayac + bosluk_sol), 61)
                                End If

                                lokasyon_masayeri.Image = Image.FromFile(resim_yolu & "doluSandalye.png")
                            End If
                        Else
                            If i Mod 2 = 0 Then
                                If sayac = 1 Then
                                    lokasyon_masayeri.Location = New Point((artas * sayac), 2)
                                Else
                                    lokasyon_masayeri.Location = New Point((artas * sayac + bosluk_sol), 2)
                                End If
                                lokasyon_masayeri.Image = Image.FromFile(resim_yolu & "bosSandalye.png")
                                sayac = sayac + 1
                            Else
                                If sayac = 1 Then
                                    lokasyon_masayeri.Location = New Point((artas * sayac), 61)
                                Else
                                    lokasyon_masayeri.Location = New Point((artas * sayac + bosluk_sol), 61)
                                End If
                                lokasyon_masayeri.Image = Image.FromFile(resim_yolu & "bosSandalye.png")
                            End If
                        End If
                        Label_lokasyon.Controls.Add(lokasyon_masayeri)

                        AddHandler lokasyon_masayeri.Click, AddressOf masa_Click
                    Next
                End If
                ' Placed at x 78, just right of the 75-pixel drawing. Its text is the minutes
                ' open, empty for a free table.
                lblMasaYerSayisi.Location = New Point(78, say)
                lblMasaYerSayisi.Width = panel_01.Width - 80
                lblMasaYerSayisi.Height = 20
                lblMasaYerSayisi.Text = "    " & kisiAdede
                lblMasaYerSayisi.Tag = lokasyonAdi & " : " & data_nodes.Rows(Satir1).Item("ADI") & "~" & lokasyonNO & "~" & data_nodes.Rows(Satir1).Item("ID")
                lblMasaYerSayisi.ForeColor = Color.White
                lblMasaYerSayisi.Image = Image.FromFile(resim_yolu & "sure.png")
                lblMasaYerSayisi.ImageAlign = ContentAlignment.MiddleLeft
                lblMasaYerSayisi.Font = New Font("Arial", 14, FontStyle.Bold)
                lblMasaYerSayisi.TextAlign = ContentAlignment.MiddleLeft

                panel_01.Controls.Add(lblMasaYerSayisi)
                AddHandler lblMasaYerSayisi.Click, AddressOf masa_Click
                ' The remaining amount is left off the waiter screen and is left blank when TUTAR
                ' is NULL.
                If GARSONEKRANI = False Then

                    Dim Label_tutar As New Label
                    Label_tutar.Location = New Point(78, 23 + say)
                    Label_tutar.Width = panel_01.Width - 80
                    Label_tutar.Height = 30
                    If Not IsDBNull(data_nodes.Rows(Satir1).Item("TUTAR")) Then
                        Label_tutar.Text = "   " & _yuvarla(data_nodes.Rows(Satir1).Item("TUTAR").ToString)
                    End If
                    Label_tutar.Tag = lokasyonAdi & " : " & data_nodes.Rows(Satir1).Item("ADI") & "~" & lokasyonNO & "~" & data_nodes.Rows(Satir1).Item("ID")
                    Label_tutar.ForeColor = Color.White
                    Label_tutar.Image = Image.FromFile(resim_yolu & "tutar.png")
                    Label_tutar.ImageAlign = ContentAlignment.MiddleLeft
                    Label_tutar.Font = New Font("Arial", 16, FontStyle.Bold)
                    Label_tutar.TextAlign = ContentAlignment.BottomLeft

                    panel_01.Controls.Add(Label_tutar)
                    AddHandler Label_tutar.Click, AddressOf masa_Click
                End If
                Label4.Location = New Point(78, 52 + say)
                ' With the default width of 300, this label is 80 px wide.
                Label4.Width = panel_01.Width - 220
                Label4.Height = 20
                ' The customer name is shown unless it is exactly this text, in which case the
                ' label stays blank.
                If data_nodes.Rows(Satir1).Item("CARIADI").ToString <> "Peşin satış carisi" Then
                    Label4.Text = "      " & data_nodes.Rows(Satir1).Item("CARIADI").ToString
                End If
                Label4.Tag = lokasyonAdi & " : " & data_nodes.Rows(Satir1).Item("ADI") & "~" & lokasyonNO & "~" & data_nodes.Rows(Satir1).Item("ID")
                Label4.ForeColor = Color.White
                Label4.Image = Image.FromFile(resim_yolu & "garson.png")
                Label4.ImageAlign = ContentAlignment.MiddleLeft
                Label4.Font = New Font("Arial", 9, FontStyle.Bold)
                Label4.TextAlign = ContentAlignment.BottomLeft
                Label4.AutoSize = False

                panel_01.Controls.Add(Label4)
                AddHandler Label4.Click, AddressOf masa_Click

                ' Processes pending window messages after each table so the form keeps repainting
                ' while a large plan is built.
                Application.DoEvents()
            Next
            lokasyon_baslik.Text = dizilim_sayfasi.Text
            lokasyon_baslik.Font = New Font("Arial", 18, FontStyle.Bold)
            lokasyon_baslik.ForeColor = Color.Red
            ' Each location's block sits at rows Satir*3, Satir*3+1 and Satir*3+2.
            dolubosPanel.Controls.Add(lokasyon_baslik, 0, Satir * 3)
            ' Shows tables/occupied and an integer percentage; for example, 12 tables with 5
            ' occupied gives "12/5   % 41".
            kasalar.Text = topla(0) & "/" & topla(1) & "   % " & (topla(1) * 100) \ topla(0)
            kasalar.Font = New Font("Arial", 12, FontStyle.Bold)
            dolubosPanel.Controls.Add(kasalar, 0, Satir * 3 + 1)
            ' The bar is full when every table in the location is occupied, and a click on it
            ' rebuilds the whole form.
            noproges.Maximum = topla(0)
            noproges.Minimum = 0
            noproges.Value = topla(1)
            noproges.Size = New Size(53, 40)
            dolubosPanel.Controls.Add(noproges, 0, Satir * 3 + 2)
            AddHandler noproges.Click, AddressOf masalari_duz
            noproges.Dock = DockStyle.Top
            lokasyon_baslik.Dock = DockStyle.Fill
            kasalar.Dock = DockStyle.Fill

            toplammasa.Text = CInt(toplammasa.Text) + topla(0)
            dolumasa.Text = CInt(dolumasa.Text) + topla(1)
        Next
        ' After the loop Satir equals the location count, so with 2 locations liste is 7 and row 6
        ' stays empty between the blocks and the totals. With no locations liste is 1.
        liste = Satir * 3
        liste = liste + 1

        ' Nine more rows hold the totals at liste, liste+1 and liste+2 and the close control at
        ' liste+5.
        dolubosPanel.RowStyles.Add(New RowStyle(SizeType.Percent, 100))
        dolubosPanel.RowStyles.Add(New RowStyle(SizeType.Percent, 100))
        dolubosPanel.RowStyles.Add(New RowStyle(SizeType.Percent, 100))
        dolubosPanel.RowStyles.Add(New RowStyle(SizeType.Percent, 100))
        dolubosPanel.RowStyles.Add(New RowStyle(SizeType.Percent, 100))
        dolubosPanel.RowStyles.Add(New RowStyle(SizeType.Percent, 100))
        dolubosPanel.RowStyles.Add(New RowStyle(SizeType.Percent, 100))
        dolubosPanel.RowStyles.Add(New RowStyle(SizeType.Percent, 100))
        dolubosPanel.RowStyles.Add(New RowStyle(SizeType.Percent, 100))

        ' The totals text is converted numerically, so toplammasa ends up showing the free tables;
        ' 12 tables with 5 occupied shows 7.
        bosmasa = toplammasa.Text.ToString - dolumasa.Text.ToString
        toplammasa.Image = Image.FromFile(resim_yolu & "toplammasa.png")
        toplammasa.ImageAlign = ContentAlignment.MiddleLeft
        toplammasa.Dock = DockStyle.Fill
        toplammasa.Text = "           " & bosmasa
        toplammasa.TextAlign = ContentAlignment.MiddleLeft
        toplammasa.Font = New Font("Arial", 12, FontStyle.Bold)
        dolubosPanel.Controls.Add(toplammasa, 0, liste)

        liste = liste + 1
        dolumasa.Image = Image.FromFile(resim_yolu & "dolumasa.png")
        dolumasa.ImageAlign = ContentAlignment.MiddleLeft
        dolumasa.Dock = DockStyle.Fill
        ' dolumasa shows the occupied tables and BOSKISI shows the guests seated, summed over all
        ' locations.
        dolumasa.Text = "           " & dolumasa.Text
        dolumasa.TextAlign = ContentAlignment.MiddleLeft
        dolumasa.Font = New Font("Arial", 12, FontStyle.Bold)
        dolubosPanel.Controls.Add(dolumasa, 0, liste)

        liste = liste + 1
        BOSKISI.Image = Image.FromFile(resim_yolu & "kisi.png")
        BOSKISI.ImageAlign = ContentAlignment.MiddleLeft
        BOSKISI.Dock = DockStyle.Fill
        BOSKISI.Text = "           " & BOSKISI.Text
        BOSKISI.TextAlign = ContentAlignment.MiddleLeft
        BOSKISI.Font = New Font("Arial", 12, FontStyle.Bold)

        dolubosPanel.Controls.Add(BOSKISI, 0, liste)

        ' The close control is a red Label whose click goes to kapat_click, which makes FormClosed
        ' show the sifre dialog on the waiter screen.
        liste = liste + 3
        kapat_ac_text.FlatStyle = FlatStyle.Flat
        kapat_ac_text.BackColor = Color.Red
        kapat_ac_text.ForeColor = Color.White
        kapat_ac_text.Image = Image.FromFile(resim_yolu & "anaekran.png")
        kapat_ac_text.ImageAlign = ContentAlignment.MiddleCenter
        kapat_ac_text.Height = 50
        kapat_ac_text.Margin = New Padding(1, 1, 1, 1)
        kapat_ac_text.Dock = DockStyle.Fill
        dolubosPanel.Controls.Add(kapat_ac_text, 0, liste)
        AddHandler kapat_ac_text.Click, AddressOf kapat_click

        ' Only the error still held in Err, the last one raised, is logged.
        If Err.Number <> 0 Then
            Dim log As New Errorr
            log.WriteLog("MASA DİZİMİ " & Err.Description, "")
        End If
        Err.Clear()
    End Sub
    ''' <summary>
    ''' Places every button of each tab in a grid. The split of mesaj.enBuyukOrtakBolen's "a-b"
    ''' result gives the column count first and the row count second. The dialog choice decides
    ''' whether heights stretch to fill the tab or stay at 79. The new positions appear only on
    ''' screen until Ctrl+F12 saves them.
    ''' </summary>
    Private Sub otomatikdiz()
        On Error Resume Next
        Dim h As Integer
        Dim mesaj As New bsn
        h = 0

        Dim mesajdurumu As Boolean = False
        mesajBoxfrm.Mesaj_text = "masayuksekligiayarlansinmi"
        mesajBoxfrm.ShowDialog()
        If mesajBoxfrm.DialogResult = Windows.Forms.DialogResult.OK Then
            mesajdurumu = True
        Else
            mesajdurumu = False
        End If

        Dim data_temp As String
        Dim bolenSiralanmis() As String
        Dim bosluk, en As Integer
        Dim drmCollection As TabPage
        Dim newCollection As Button
        For Each drmCollection In dizilim.TabPages
            bolenSiralanmis = Split(mesaj.enBuyukOrtakBolen(drmCollection.Controls.Count), "-")
            en = CInt(bolenSiralanmis(0).ToString)
            bosluk = CInt(bolenSiralanmis(1).ToString)
            Dim kacincide As Integer = 0
            ' data_temp is the current row index, kept in a String and converted implicitly. It
            ' starts at -1, so the first control opens row 0.
            data_temp = -1
            h = 0
            ' "\" binds tighter than "-", so a 1000-pixel tab with 4 columns gives a width of
            ' 250-5 = 245.
            Dim b1000 As Integer = drmCollection.Width \ en - 5
            Dim b As Integer
            If mesajdurumu = True Then
                b = drmCollection.Height \ bosluk - 5
            Else
                b = 79
            End If

            For Each newCollection In drmCollection.Controls
                newCollection.Width = b1000
                newCollection.Height = b

                ' Every en-th control starts a new row. With en=4, the fifth control (h=4) goes to
                ' row 1, column 0, at Left 5 and Top b+5.
                If h Mod en = 0 Then
                    kacincide = 0
                    data_temp = data_temp + 1
                Else
                    kacincide = kacincide + 1
                End If
                If kacincide = 0 Then
                    newCollection.Left = 5
                Else
                    newCollection.Left = (kacincide * b1000) + 5
                End If

                If data_temp = 0 Then
                    newCollection.Top = 5
                Else
                    newCollection.Top = (data_temp * b) + 5
                End If
                h = h + 1
            Next
        Next
        Err.Clear()
    End Sub
    ''' <summary>
    ''' Records that the close came from the close control before closing.
    ''' </summary>
    Private Sub kapat_click(Optional sender As Object = Nothing, Optional e As EventArgs = Nothing)
        sifreyi_ac = True
        Me.Close()
    End Sub
    ''' <summary>
    ''' Splits the clicked part's Tag into name, location ID and table ID, then asks
    ''' DAL.masa_kapalimi about the table ID. If that returns False, Satisa_masaNo_ver only stores
    ''' the global table values and closes, while Satisa_Git also opens satisEkrani. If it returns
    ''' True, a message dialog is shown instead.
    ''' </summary>
    Private Sub masa_Click(sender As Object, e As EventArgs)
        Dim DAL As New DAL
        Dim liste1(2) As String

        liste1 = Split(sender.tag.ToString, "~")

        If DAL.masa_kapalimi(liste1(2)) = False Then
            If olay_Ne = masa_acilisi_ne.Satisa_masaNo_ver Then
                Aktif_masaAdi = liste1(0)
                MASALOKASYONID = liste1(1)
                Aktif_masaNo = liste1(2)
                DAL.masa_kapat_ac(DAL.kapat_ac.kullanima_kapat, 0)
                Me.Close()
                Me.Dispose()
            ElseIf olay_Ne = masa_acilisi_ne.Satisa_Git Then
                Aktif_masaNo = liste1(2)
                MASALOKASYONID = liste1(1)
                Aktif_masaAdi = liste1(0)

                DAL.masa_kapat_ac(DAL.kapat_ac.kullanima_kapat, 0)
                satisEkrani.Show()
                Me.Close()
                Me.Dispose()
            End If
        Else
            ' Using disposes the shared message form once its dialog closes.
            Using OtomatikMesaj
                OtomatikMesaj.ekran_mesaji = "masaacik"
                OtomatikMesaj.ShowDialog()
            End Using
        End If
    End Sub
    ''' <summary>
    ''' Design shortcuts, all with the Ctrl key alone, since the comparison is an exact match. F10
    ''' and F11 work only on the selected tab, F12 works on every tab, and F9 runs the auto layout.
    ''' </summary>
    Private Sub dizilim_KeyDown(sender As Object, e As KeyEventArgs) Handles dizilim.KeyDown
        Dim DAL As New DAL, ssssss As String
        If Control.ModifierKeys = Keys.Control Then
            If e.KeyCode = Keys.F10 Then
                olay_Ne = masa_acilisi_ne.Tasarim
                For Each ctrl As Control In dizilim.SelectedTab.Controls
                    If TypeOf ctrl Is Button Then
                        ' The handlers of the other mode are removed first so a button never both
                        ' moves and resizes. Removing a handler that was never attached has no
                        ' effect.
                        RemoveHandler ctrl.MouseDown, AddressOf nodebtn_MouseDown_Rs
                        RemoveHandler ctrl.MouseMove, AddressOf nodebtn_MouseMove_Rs
                        RemoveHandler ctrl.MouseUp, AddressOf nodebtn_MouseUp_Rs

                        AddHandler ctrl.MouseDown, AddressOf nodebtn_MouseDown_tasima
                        AddHandler ctrl.MouseMove, AddressOf nodebtn_MouseMove_tasima
                        AddHandler ctrl.MouseUp, AddressOf nodebtn_MouseUp_tasima
                    End If
                Next

                drag = False
                ' Turning the timer off stops the tick rebuild from throwing away the layout while
                ' it is being edited.
                Timer1.Enabled = False
            ElseIf e.KeyCode = Keys.F11 Then
                olay_Ne = masa_acilisi_ne.Tasarim
                For Each ctrl As Control In dizilim.SelectedTab.Controls
                    If TypeOf ctrl Is Button Then
                        RemoveHandler ctrl.MouseDown, AddressOf nodebtn_MouseDown_tasima
                        RemoveHandler ctrl.MouseMove, AddressOf nodebtn_MouseMove_tasima
                        RemoveHandler ctrl.MouseUp, AddressOf nodebtn_MouseUp_tasima

                        AddHandler ctrl.MouseDown, AddressOf nodebtn_MouseDown_Rs
                        AddHandler ctrl.MouseMove, AddressOf nodebtn_MouseMove_Rs
                        AddHandler ctrl.MouseUp, AddressOf nodebtn_MouseUp_Rs
                    End If
                Next
                _mouseDown = False
                Timer1.Enabled = False

            ElseIf e.KeyCode = Keys.F12 Then
                olay_Ne = masa_acilisi_ne.Tasarim
                For Each tabSayfa As TabPage In dizilim.TabPages
                    ' Button Name holds the LOKASYON ID, so each button's current geometry is
                    ' written to its own row.
                    For Each newMasa As Button In tabSayfa.Controls()
                        If TypeOf newMasa Is Button Then

                            Dim b As Button = newMasa
                            RemoveHandler newMasa.MouseDown, AddressOf nodebtn_MouseDown_tasima
                            RemoveHandler newMasa.MouseMove, AddressOf nodebtn_MouseMove_tasima
                            RemoveHandler newMasa.MouseUp, AddressOf nodebtn_MouseUp_tasima

                            RemoveHandler newMasa.MouseDown, AddressOf nodebtn_MouseDown_Rs
                            RemoveHandler newMasa.MouseMove, AddressOf nodebtn_MouseMove_Rs
                            RemoveHandler newMasa.MouseUp, AddressOf nodebtn_MouseUp_Rs

                            x = newMasa.Location.X
                            y = newMasa.Location.Y
                            w = newMasa.Width
                            h = newMasa.Height
                            Dim SatirSec As String = "UPDATE LOKASYON SET [X]=" & x & ",[Y]=" & y & ",[W]=" & w & ",[H]=" _
                                & h & " WHERE ID=" & b.Name.ToString
                            ssssss = SatirSec
                            DAL.kaydet_Satir(ssssss)

                        End If
                    Next newMasa
                Next
                ' After saving, clicks select tables again, the periodic rebuild resumes, and the
                ' plan is redrawn from the saved values.
                olay_Ne = masa_acilisi_ne.Satisa_Git
                _mouseDown = False
                Timer1.Enabled = True
                Call Me.masalari_duz()

            ElseIf e.KeyCode = Keys.F9 Then
                Call Me.otomatikdiz()

            End If
        End If
    End Sub


    ''' <summary>
    ''' e.X and e.Y are relative to the button, so this stores where inside the button it was
    ''' grabbed.
    ''' </summary>
    Private Sub nodebtn_MouseDown_tasima(sender As Object, e As MouseEventArgs)
        If e.Button = Windows.Forms.MouseButtons.Left Then
            drag = True
            btn = sender
            ptX = e.X
            ptY = e.Y
        End If
    End Sub

    Private Sub nodebtn_MouseMove_tasima(sender As Object, e As MouseEventArgs)
        If drag Then
            ' Moves by the cursor's shift from the grab point. For a button at 100,50 grabbed at
            ' 10,10 with the cursor now at 25,12, the button goes to 115,52.
            btn.Location = New Point(btn.Location.X + e.X - ptX, btn.Location.Y + e.Y - ptY)
            Me.Refresh()
        End If
    End Sub

    Private Sub nodebtn_MouseUp_tasima(sender As Object, e As MouseEventArgs)
        drag = False
    End Sub

    ''' <summary>
    ''' Any mouse button starts a resize, and the size then jumps to the cursor position inside the
    ''' button.
    ''' </summary>
    Private Sub nodebtn_MouseDown_Rs(sender As Object, e As MouseEventArgs)
        btn = sender
        _mouseDown = True : btn.Cursor = Cursors.VSplit
    End Sub

    Private Sub nodebtn_MouseMove_Rs(sender As Object, e As MouseEventArgs)
        btn = sender
        If _mouseDown Then
            ' While pressed, width and height follow the cursor coordinates, and only values above
            ' 20 are taken, so a button never drops below 21 px. Dragging to 250,90 gives a 250 by
            ' 90 button.
            If e.X > 20 Then btn.Width = e.X
        Else
            ' When not pressed, the cursor changes near the right or bottom edge. The height check
            ' runs last, so its result is the cursor that remains.
            If e.X >= btn.Width - 3 Then btn.Cursor = Cursors.VSplit Else btn.Cursor = Cursor
        End If
        If _mouseDown Then
            If e.Y > 20 Then btn.Height = e.Y
        Else
            If e.Y >= btn.Height - 3 Then btn.Cursor = Cursors.HSplit Else btn.Cursor = Cursor
        End If
    End Sub

    ''' <summary>
    ''' Ends the resize and restores the form's cursor on the button.
    ''' </summary>
    Private Sub nodebtn_MouseUp_Rs(sender As Object, e As MouseEventArgs)
        btn = sender
        _mouseDown = False
        btn.Cursor = Cursor
    End Sub

    Private Sub masalarFrm_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
        ' The sifre dialog is shown only on the waiter screen and only after a close through
        ' kapat_click.
        If GARSONEKRANI = True And sifreyi_ac = True Then
            sifre.ShowDialog()
        End If
    End Sub

    Private Sub masalarFrm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Resets the flag so a close by any other route does not show the sifre dialog.
        sifreyi_ac = False
        Me.masalari_duz()
    End Sub

    ''' <summary>
    ''' Each tick rebuilds the whole plan from the database, which is why the design shortcuts stop
    ''' the timer and Ctrl+F12 starts it again.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Call Me.masalari_duz()
    End Sub

End Class
