''' <summary>
''' Edits one stock card: its name, group, department, description, notes, image and a grid of
''' barcodes, each with a unit, five sale prices and a purchase price. Load fills the lookups, then
''' opens the record whose ID is already in idisi (bul) or starts a card from dis_barkod
''' (barkod_danbul). gd_yap rebuilds the barcode grid and the shared DataView dv, whose table
''' callers append rows to. Saving writes the STOK row first and puts its returned ID into idisi,
''' and only then rewrites the barcodes and description under that ID. Cells 2 to 9 of each grid row
''' follow the column order built in gd_yap.
''' </summary>
Public Class stokFRM
    ''' <summary>
    ''' Barcode to stock name for every barcode in the database, filled once in stok_Load;
    ''' CellEndEdit uses it for the duplicate check and its message, so barcodes saved after the
    ''' form opened are not in it.
    ''' </summary>
    Dim barkodlar_hst As New Hashtable
    ''' <summary>
    ''' Filled by the WF worker through STOK_ADALARI and searched by value in stokadi_KeyDown, whose
    ''' match's key is passed to bul; it stays empty when the form opens with dis_barkod, because WF
    ''' is then not started.
    ''' </summary>
    Dim stoklar_hst As New Hashtable
    ''' <summary>
    ''' Grid row chosen by the last right click; each barcode generator button writes its unit and
    ''' code into this row.
    ''' </summary>
    Dim satirno As Integer = 0
    ''' <summary>
    ''' Rebuilt by every gd_yap call over the grid's new source; the other methods reach the bound
    ''' table through it.
    ''' </summary>
    Dim dv As DataView
    ''' <summary>
    ''' True when the name came from net_barkod or the Degerver_net lookup; kayit_Click then skips
    ''' the STOKYOLLA upload.
    ''' </summary>
    Dim nettenmi_geldi As Boolean
    ''' <summary>
    ''' Set by the caller before the form loads; a non-empty value skips the WF worker and makes
    ''' stok_Load call barkod_danbul with it.
    ''' </summary>
    Public dis_barkod As String = ""


    Private Sub GRUPSEC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gurupsec.Click
        ' This form is passed to the group dialog through kime before it is shown modally, and
        ' Using disposes the dialog once it closes.
        Using secim As New grupsecf
            secim.kime = Me
            secim.ShowDialog()
        End Using


    End Sub

    ''' <summary>
    ''' With On Error Resume Next, a failing statement is skipped and the import carries on with the
    ''' next one, so a bad cell costs only that field or row.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles import.Click
        On Error Resume Next
        Dim xls As New excel
        ' excel_to_stokkart puts the sheet into GRD; each GRD row then goes through the same
        ' controls and save path a typed card uses.
        xls.excel_to_stokkart(GRD)
        For x = 0 To GRD.Rows.Count - 1
            Dim kyd As Form_Hastable = New Form_Hastable
            Dim vt As DAL = New DAL()
            ' Rows whose barcode already exists are skipped. The & "" lets an empty cell pass as
            ' an empty string, and single quotes are doubled for the SQL literal.
            If vt.varmi("SELECT COUNT(BARKOD) AS VAR FROM STOKBARKOD WHERE  BARKOD  ='" & Replace(GRD.Item("BARKOD", x).Value & "", "'", "''") & "'", DAL.varmi_tip.sayi_kontrol) Then

            Else
                ' Each imported row starts from a cleared card and an empty barcode grid, so
                ' nothing from the previous row is carried over.
                yeni_b()
                ' Mid keeps at most the first 50 characters of the name.
                stokadi.Text = Mid(GRD.Item("AD", x).Value, 1, 50)
                If IsDBNull(GRD.Item("DEPARTMANNO", x).Value) Then
                    departman.SelectedIndex = 0
                Else
                    If IsNumeric(GRD.Item("DEPARTMANNO", x).Value) Then
                        If IsNumeric(GRD.Item("DEPARTMANNO", x).Value) Then
                            ' Department numbers count from 1 while combo positions count from 0:
                            ' DEPARTMANNO 3 selects position 2.
                            departman.SelectedIndex = GRD.Item("DEPARTMANNO", x).Value - 1
                        Else
                            departman.SelectedIndex = 0
                        End If
                    Else
                        departman.SelectedIndex = 0
                    End If
                End If

                grpid.Text = GRD.Item("GRUPNO", x).Value
                ' A missing or non-numeric group number falls back to group 1.
                If Not IsNumeric(grpid.Text) Then grpid.Text = 1

                miktar.Text = GRD.Item("MIKTAR", x).Value
                If Not IsNumeric(miktar.Text) Then
                    miktar.Text = ""
                Else
                    ' A negative quantity is dropped, so no opening stock is booked for it.
                    If CDbl(miktar.Text.ToString) < 0 Then miktar.Text = ""
                End If
                ' yeni_b has just reloaded the grid with only its blank row 0, filled here; the row
                ' added through dv stays the blank last one.
                dv.AddNew()
                ' Rebinding to dv makes the row just added to its table show up in the grid before
                ' row 0's cells are written.
                bgrd.DataSource = dv
                If Not IsDBNull(GRD.Item("BIRIMNO", x).Value) Then
                    If IsNumeric(GRD.Item("BIRIMNO", x).Value) Then
                        ' A numeric BIRIMNO is used as the unit ID; empty or non-numeric values
                        ' fall back to unit 1.
                        bgrd.Item("BIRIMID", 0).Value = GRD.Item("BIRIMNO", x).Value
                    Else
                        bgrd.Item("BIRIMID", 0).Value = 1
                    End If
                Else
                    bgrd.Item("BIRIMID", 0).Value = 1
                End If
                bgrd.Item("BARKOD", 0).Value = GRD.Item("BARKOD", x).Value
                bgrd.Item("FIYAT1", 0).Value = GRD.Item("FIYAT1", x).Value
                bgrd.Item("FIYAT2", 0).Value = GRD.Item("FIYAT2", x).Value
                bgrd.Item("FIYAT3", 0).Value = GRD.Item("FIYAT3", x).Value
                bgrd.Item("FIYAT4", 0).Value = GRD.Item("FIYAT4", x).Value
                bgrd.Item("FIYAT5", 0).Value = GRD.Item("FIYAT5", x).Value
                bgrd.Item("ALISFIYATI", 0).Value = GRD.Item("ALISFIYATI", x).Value

                ' Lets the window repaint between rows during a long import.
                Application.DoEvents()
                ' kyd.doldur(Me) reads the controls just filled; the returned ID goes into idisi
                ' before bardod_kayit, which writes the barcodes under that ID.
                vt.row_Save("STOK", kyd.doldur(Me), DAL.Tur.Kaydet)
                idisi.Text = vt.E
                bardod_kayit()
            End If
        Next x
        Err.Clear()
    End Sub

    ''' <summary>
    ''' Saves the card: validates the name and group, writes STOK, then the barcodes and
    ''' description, then an optional opening quantity, and finally may queue the barcode upload.
    ''' </summary>
    Private Sub kayit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles kayit.Click
        On Error Resume Next
        Dim vt As New DAL
        Dim kyd As New Form_Hastable
        Dim sql_net As String = "" : Dim idx_once As String = ""

        ' The ID as it was before saving: empty or "0" marks a new card, which is the only case
        ' that starts STOKYOLLA below.
        idx_once = idisi.Text


        ' Clears any earlier error shown beside the image path box.
        ER.SetError(TextBox1, "")
        If stokadi.Text = "" Then
            ER.SetError(stokadi, dil_Sec.MsgBox_Mesaj(Me, "bosgecilemez"))
            Exit Sub
        End If
        ER.SetError(stokadi, "")

        ' An empty group shows the error marker but does not stop the save: the lowest STOKGRUP ID
        ' is filled in and saving goes on.
        If grpid.Text = "" Then
            ER.SetError(grp, dil_Sec.MsgBox_Mesaj(Me, "grupsecmelisin"))
            grpid.Text = vt.Degerver("SELECT MIN(ID) AS EX FROM  STOKGRUP")
        Else
            ER.SetError(grp, "")
        End If

        ' A value the barcode grid refuses stays open in its cell and nothing is saved until it is mended.
        If bgrd.EndEdit() OrElse Not bgrd.IsCurrentCellInEditMode Then vt.row_Save("STOK", kyd.doldur(Me), DAL.Tur.Kaydet) Else vt.E = "E"

        ' vt.E = "E" marks a failed save; otherwise it holds the stock ID, which becomes the
        ' form's current ID.
        If vt.E = "E" Then
            Using OtomatikMesaj
                OtomatikMesaj.ekran_mesaji = "kayityapilamadi"
                OtomatikMesaj.ShowDialog()
            End Using
            Exit Sub
        Else
            idisi.Text = vt.E
        End If
        ' Every grid barcode is rewritten under the ID just saved.
        bardod_kayit()


        ' Non-empty text is inserted as a row for this stock; empty text deletes every
        ' STOKACIKLAMA row of the stock.
        If aciklama.Text.Trim <> "" Then
            sql_net = "INSERT INTO STOKACIKLAMA (STOKID,ACIKLAMA)VALUES(" & _
            idisi.Text & ",'" & aciklama.Text.Trim.Replace("'", "''") & "')"
        Else
            sql_net = "DELETE FROM STOKACIKLAMA  WHERE STOKID=" & idisi.Text
        End If
        vt.kaydet_Satir(sql_net)

        ' The success message and everything after it run only when the save returned a numeric
        ' ID.
        If IsNumeric(idisi.Text) Then
            Using OtomatikMesaj
                OtomatikMesaj.ekran_mesaji = "kayityapildi"
                OtomatikMesaj.SES = False
                OtomatikMesaj.ShowDialog()
            End Using
            ' Reloads the grid from the database, so rows come back as stored with a fresh blank
            ' last row.
            gd_yap(idisi.Text)
            ' The opening group is only visible for a card started through yeni_b; quantity must
            ' parse as a number above zero before anything is booked.
            If acilisGrup.Visible Then
                If miktar.Text.Trim <> "" Then
                    If IsNumeric(miktar.Text.Trim) Then
                        If CDbl(miktar.Text.Trim.ToString) > 0 Then
                            With New acilisMiktar
                                .Adet_S = CDec(miktar.Text.ToString)
                                ' When the first row's barcode cell compares above zero, cell 9
                                ' (purchase price) is used as the cost; otherwise cell 4 (FIYAT1).
                                If bgrd.Rows(0).Cells(3).Value > 0 Then
                                    .Alis_Fiyati_S = bgrd.Rows(0).Cells(9).Value
                                Else
                                    .Alis_Fiyati_S = bgrd.Rows(0).Cells(4).Value
                                End If

                                ' The VAT rate comes from the selected department's row.
                                .Kdv_S = vt.Degerver("SELECT KDV FROM DEPARTMAN WHERE ID = " & departman.SelectedValue)
                                .barkod_S = bgrd.Rows(0).Cells(3).Value
                                .Fiyat_S = bgrd.Rows(0).Cells(4).Value
                                .Lokasyon_S = CInt(lokasyonlar.SelectedValue)
                                .stokid_S = CInt(idisi.Text)
                                .kaydet()
                            End With
                        End If
                    End If
                End If
            End If
            ' Hidden after the first save, so saving the same card again books no second opening
            ' quantity.
            acilisGrup.Visible = False
        End If

        ' The upload runs only for a new card whose name was not found online, outside restaurant
        ' mode, and while the worker is idle.
        If (Not STOKYOLLA.IsBusy) And (idx_once = "" Or idx_once = "0") _
        And (nettenmi_geldi = False) And RESTORANTMI = False Then STOKYOLLA.RunWorkerAsync()
        ' Any error left by the resumed statements above is logged under this form's name.
        If Err.Number Then
            Dim err1 As New Errorr
            err1.WriteLog(Me.Name & "_kayit" & Err.Description, "")
        End If
        Err.Clear()
    End Sub

    ''' <summary>
    ''' Replaces the stock's barcodes with the grid's rows: all existing rows for idisi are deleted
    ''' first, so rows removed in the grid disappear from the database.
    ''' </summary>
    Public Sub bardod_kayit()
        On Error Resume Next
        Dim vt As New DAL
        vt.kaydet_Satir("DELETE FROM  STOKBARKOD WHERE STOKID=" & idisi.Text)
        ' The last grid row is the blank row kept for typing (see gd_yap), so the loop stops one
        ' row short of it.
        For x = 0 To bgrd.Rows.Count - 2
            ' Cell positions follow gd_yap's column order: 2 unit, 3 barcode, 4 to 8 FIYAT1 to
            ' FIYAT5, 9 purchase price. Each row gets an empty ID and the current idisi as STOKID.
            Dim kyd As Hashtable = New Hashtable
            kyd.Add("ID", "")
            kyd.Add("STOKID", idisi.Text)
            kyd.Add("BIRIMID", bgrd.Rows(x).Cells(2).Value)
            kyd.Add("BARKOD", bgrd.Rows(x).Cells(3).Value)
            kyd.Add("FIYAT1", bgrd.Rows(x).Cells(4).Value)
            kyd.Add("FIYAT2", bgrd.Rows(x).Cells(5).Value)
            kyd.Add("FIYAT3", bgrd.Rows(x).Cells(6).Value)
            kyd.Add("FIYAT4", bgrd.Rows(x).Cells(7).Value)
            kyd.Add("FIYAT5", bgrd.Rows(x).Cells(8).Value)
            kyd.Add("ALISFIYATI", bgrd.Rows(x).Cells(9).Value)
            vt.row_Save("STOKBARKOD", kyd, DAL.Tur.Kaydet)
        Next x
        If Err.Number Then
            Dim err1 As New Errorr
            err1.WriteLog(Me.Name & "_barkod_kayit" & Err.Description, "")
        End If
        Err.Clear()
    End Sub

    Private Sub yeni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles yeni.Click
        yeni_b()
    End Sub

    ''' <summary>
    ''' Resets the form for a new card: doldur_text clears the controls, gd_yap(0) loads no
    ''' barcodes, leaving only the blank row, and the opening-stock group is shown again.
    ''' </summary>
    Private Sub yeni_b()
        On Error Resume Next
        Dim doldur As New bsn
        doldur.doldur_text(Me)
        gd_yap(0)
        sil.Enabled = True
        sil.Text = dil_Sec.MsgBox_Mesaj(Me, "sil")
        acilisGrup.Visible = True
        ' A new card starts as not coming from the online lookup, so its save can queue the
        ' upload.
        nettenmi_geldi = False
        stokadi.Focus()

        resim.BackgroundImage = Nothing
        resim.Refresh()

        Err.Clear()
    End Sub

    Private Sub sil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sil.Click
        On Error Resume Next
        Dim vt As New DAL
        Dim silkyd As New Hashtable
        ' Only the ID is sent, and row_Save is called in its delete mode.
        silkyd.Add("ID", idisi.Text)

        vt.row_Save("STOK", silkyd, DAL.Tur.Sil)
        ' The form is cleared only when the delete did not return the failure marker; on failure
        ' the card stays on screen.
        If vt.E <> "E" Then
            Dim doldur As New bsn
            doldur.doldur_text(Me)
            gd_yap(0)
            acilisGrup.Visible = True
            Using OtomatikMesaj
                OtomatikMesaj.ekran_mesaji = "silindi"
                OtomatikMesaj.SES = False
                OtomatikMesaj.ShowDialog()
            End Using
        Else
            Using OtomatikMesaj
                OtomatikMesaj.ekran_mesaji = "silinemedi"
                OtomatikMesaj.ShowDialog()
            End Using

        End If
        If Err.Number Then
            Dim err1 As New Errorr
            err1.WriteLog(Me.Name & "_sil" & Err.Description, "")
        End If
        Err.Clear()

    End Sub

    Private Sub stokFRM_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Ctrl+F12 reveals the import button.
        If e.Modifiers = Keys.Control Then If e.KeyCode = Keys.F12 Then import.Visible = True
    End Sub

    Private Sub stok_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        On Error Resume Next
        Dim vt As New DAL

        Dim dil1 As New Language
        dil1.dilSecimi(Me)

        ' Fixed top offset for the window.
        Me.Top = 42

        ' The name list for autocomplete and lookup is loaded in the background only when the form
        ' was not opened for a given barcode.
        If dis_barkod = "" Then WF.RunWorkerAsync()
        Application.DoEvents()
        vt.combo_Doldur("SELECT ID,ADI FROM DEPARTMAN", departman)

        Application.DoEvents()
        vt.list_Doldur("SELECT ID,ADI,EKFIYAT FROM YEMEKNOTLARI", tumu)


        vt.combo_Doldur("SELECT ID, ADI FROM LOKASYON WHERE USTID = 0", lokasyonlar)
        ' The opening-stock location starts at LOKASYONID.
        lokasyonlar.SelectedValue = LOKASYONID

        ' Loads every barcode with its stock name into barkodlar_hst for the duplicate check in
        ' CellEndEdit.
        vt.hastable_doldur("SELECT STOKBARKOD.BARKOD, STOK.ADI FROM STOK INNER JOIN STOKBARKOD ON STOK.ID = STOKBARKOD.STOKID", barkodlar_hst)
        klavye_yerlestir(stokadi)

        ' A caller that put an ID into idisi before showing the form gets that record; otherwise a
        ' given barcode starts a new card.
        If idisi.Text.Trim <> "" Then
            bul(idisi.Text)
        ElseIf dis_barkod <> "" Then
            barkod_danbul(dis_barkod)
        End If

        Application.DoEvents()

        ' With a name already filled, editing starts in the first row's FIYAT1 cell (index 4), so
        ' the price can be typed at once.
        If stokadi.Text.Trim <> "" Then
            bgrd.Focus()
            bgrd.CurrentCell = bgrd.Rows(0).Cells(4)
            bgrd.BeginEdit(True)
            stokadi.SelectionStart = stokadi.Text.Length
        Else
            stokadi.Focus()
        End If


        ' The second tab is kept only in restaurant mode.
        If RESTORANTMI = False Then
            TabControl1.TabPages.Remove(TabPage2)
        End If


        If Err.Number Then
            Dim err1 As New Errorr
            err1.WriteLog(Me.Name & "_load" & Err.Description, "")
        End If
        Err.Clear()
    End Sub

    ''' <summary>
    ''' Starts a new card for barcode brkx: the grid gets the barcode in row 0 with unit 1, and the
    ''' name is looked up first in net_barkod and then with Degerver_net.
    ''' </summary>
    Private Sub barkod_danbul(ByVal brkx As String)
        On Error Resume Next
        Dim vt As New DAL : Dim ad_gelen As String = ""
        gd_yap(0)
        ' gd_yap left only the blank row; one more row is added, so row 0 takes the barcode and
        ' the new row becomes the blank last one.
        dv.Table.Rows.Add()
        bgrd.DataSource = dv
        bgrd.Item("BIRIMID", 0).Value = 1
        bgrd.Rows(0).Cells(3).Value = brkx
        nettenmi_geldi = False
        If net_barkod.ContainsKey(brkx) Then
            stokadi.Text = net_barkod(brkx).ToString
            nettenmi_geldi = True
        Else
            ' An empty answer means the barcode is unknown online, and the name field is left
            ' empty.
            ad_gelen = vt.Degerver_net("SELECT AD FROM URUN WHERE BARKOD = '" & brkx.Replace("'", "''") & "'")
            If ad_gelen <> "" Then
                stokadi.Text = ad_gelen
                nettenmi_geldi = True
            Else
                stokadi.Text = ""
                nettenmi_geldi = False
            End If
        End If

        If Err.Number Then
            Dim err1 As New Errorr
            err1.WriteLog(Me.Name & "_barkod_danbul" & Err.Description, "")
        End If
        Err.Clear()
    End Sub

    ''' <summary>
    ''' Loads the stock with ID ID_gelen into the form; 0 clears the form instead. Either way, the
    ''' delete button is then enabled or disabled by whether the stock has lines in FISDETAY.
    ''' </summary>
    Public Sub bul(ByVal ID_gelen As Integer)
        On Error Resume Next
        ' idisi is set first because datadan_oku and the queries below take the ID from it.
        idisi.Text = ID_gelen

        Dim html As New Hastable_Form
        Dim vt As New DAL

        If ID_gelen <> 0 Then
            html.datadan_oku("STOK", idisi.Text, Me)
            If grpid.Text <> "" Then
                grp.Text = vt.Degerver("SELECT ADI FROM STOKGRUP WHERE ID=" & grpid.Text)
            End If
            vt.list_Doldur("SELECT ID, ADI FROM STOKNOTLARI WHERE STOKID =" & idisi.Text, bizimkiler)
            gd_yap(idisi.Text)
            aciklama.Text = vt.Degerver("SELECT ACIKLAMA FROM STOKACIKLAMA WHERE (STOKID = " & idisi.Text & ")")
            ' An existing card books no opening stock, so that group is hidden.
            acilisGrup.Visible = False
            aciklamadaCursor()
        Else
            Dim doldur As New bsn
            doldur.doldur_text(Me)
            gd_yap(0)
        End If

        If idisi.Text <> "" Then
            ' A stock with document lines cannot be deleted: the button is disabled and its text
            ' says why.
            If vt.varmi("SELECT COUNT(STOKID) AS ADET FROM FISDETAY WHERE STOKID =" & idisi.Text, DAL.varmi_tip.sayi_kontrol) Then
                sil.Enabled = False
                sil.Text = dil_Sec.MsgBox_Mesaj(Me, "hareketvar")
            Else
                sil.Enabled = True
                sil.Text = dil_Sec.MsgBox_Mesaj(Me, "sil")
            End If
        End If

        If Err.Number Then
            Dim err1 As New Errorr
            err1.WriteLog(Me.Name & "_Bul" & Err.Description, "")
        End If
        Err.Clear()
    End Sub

    ''' <summary>
    ''' Rebuilds the barcode grid for stock idx: loads its STOKBARKOD rows, adds the columns by hand
    ''' in a fixed order, then wraps the source in dv and appends the blank row for typing. idx 0
    ''' yields only that blank row.
    ''' </summary>
    Private Sub gd_yap(ByVal idx As Integer)

        Dim vt As New DAL
        ' The old source goes first: Mono's grid throws in its paint and focus handlers when the
        ' columns of a grid that still has rows are cleared.
        bgrd.DataSource = Nothing
        bgrd.Columns.Clear()

        Try
            Dim tab_BIRIM As New DataTable
            ' The unit table is the combo column's list: BIRIMID values are matched on ID and
            ' shown by ADI.
            tab_BIRIM = vt.data_table("SELECT ID,ADI FROM BIRIM", "BIRIM")
            bgrd.AutoGenerateColumns = False
            ' AutoGenerateColumns is off, so the grid shows only the columns added below, bound by
            ' DataPropertyName.
            vt.data_Grid_doldur("SELECT ID, STOKID, BIRIMID, BARKOD, FIYAT1, FIYAT2, FIYAT3, FIYAT4, FIYAT5, ALISFIYATI FROM STOKBARKOD " & _
                                 " WHERE STOKID=" & idx, "STOKBARKOD", bgrd, False)


            ' The order of the Columns.Add calls fixes the cell indices used across this form: 0
            ' ID, 1 STOKID, 2 BIRIMID, 3 BARKOD, 4 to 8 FIYAT1 to FIYAT5, 9 ALISFIYATI.
            Dim idcol As New DataGridViewTextBoxColumn
            idcol.DataPropertyName = "ID"
            idcol.HeaderText = "ID"
            idcol.Name = "ID"
            bgrd.Columns.Add(idcol)
            idcol.Visible = False

            Dim stokidcol As New DataGridViewTextBoxColumn
            stokidcol.DataPropertyName = "STOKID"
            stokidcol.HeaderText = "STOK ID"
            stokidcol.Name = "STOKID"
            bgrd.Columns.Add(stokidcol)
            stokidcol.Visible = False

            Dim birimidCol As New DataGridViewComboBoxColumn
            birimidCol.DataPropertyName = "BIRIMID"
            birimidCol.HeaderText = "BIRIM"
            birimidCol.Name = "BIRIMID"
            birimidCol.DropDownWidth = 160
            birimidCol.Width = 110
            birimidCol.MaxDropDownItems = 5
            birimidCol.FlatStyle = FlatStyle.Flat
            birimidCol.AutoComplete = True
            birimidCol.DataSource = tab_BIRIM
            birimidCol.ValueMember = "ID"
            birimidCol.DisplayMember = "ADI"
            bgrd.Columns.Add(birimidCol)

            Dim barkodCol As New DataGridViewTextBoxColumn
            barkodCol.DataPropertyName = "BARKOD"
            barkodCol.HeaderText = "BARKOD"
            barkodCol.Name = "BARKOD"
            barkodCol.DefaultCellStyle.Format = ""
            barkodCol.DefaultCellStyle.NullValue = ""
            birimidCol.Width = 120
            bgrd.Columns.Add(barkodCol)

            Dim fiyat1Col As New DataGridViewTextBoxColumn
            fiyat1Col.DataPropertyName = "FIYAT1"
            ' Price headers come from fiyat_isimleri entries 1 to 5.
            fiyat1Col.HeaderText = fiyat_isimleri.Item(1).ToString
            fiyat1Col.Name = "FIYAT1"
            fiyat1Col.DefaultCellStyle.Format = "0.00"
            fiyat1Col.DefaultCellStyle.NullValue = "0.00"
            fiyat1Col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            bgrd.Columns.Add(fiyat1Col)

            Dim fiyat2Col As New DataGridViewTextBoxColumn
            fiyat2Col.DataPropertyName = "FIYAT2"
            fiyat2Col.HeaderText = fiyat_isimleri.Item(2).ToString
            fiyat2Col.Name = "FIYAT2"
            fiyat2Col.DefaultCellStyle.Format = "0.00"
            fiyat2Col.DefaultCellStyle.NullValue = "0.00"
            fiyat2Col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            bgrd.Columns.Add(fiyat2Col)

            Dim fiyat3Col As New DataGridViewTextBoxColumn
            fiyat3Col.DataPropertyName = "FIYAT3"
            fiyat3Col.HeaderText = fiyat_isimleri.Item(3).ToString & ""
            fiyat3Col.Name = "FIYAT3"
            fiyat3Col.DefaultCellStyle.Format = "0.00"
            fiyat3Col.DefaultCellStyle.NullValue = "0.00"
            fiyat3Col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            bgrd.Columns.Add(fiyat3Col)

            Dim fiyat4Col As New DataGridViewTextBoxColumn
            fiyat4Col.DataPropertyName = "FIYAT4"
            fiyat4Col.HeaderText = fiyat_isimleri.Item(4).ToString & ""
            fiyat4Col.Name = "FIYAT4"
            fiyat4Col.DefaultCellStyle.Format = "0.00"
            fiyat4Col.DefaultCellStyle.NullValue = "0.00"
            fiyat4Col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            bgrd.Columns.Add(fiyat4Col)

            Dim fiyat5Col As New DataGridViewTextBoxColumn
            fiyat5Col.DataPropertyName = "FIYAT5"
            fiyat5Col.HeaderText = fiyat_isimleri.Item(5).ToString & ""
            fiyat5Col.Name = "FIYAT5"
            fiyat5Col.DefaultCellStyle.Format = "0.00"
            fiyat5Col.DefaultCellStyle.NullValue = "0.00"
            fiyat5Col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            bgrd.Columns.Add(fiyat5Col)

            Dim alisFiyatlCol As New DataGridViewTextBoxColumn
            alisFiyatlCol.DataPropertyName = "ALISFIYATI"
            alisFiyatlCol.HeaderText = "ALISFIYATI"
            alisFiyatlCol.Name = "ALISFIYATI"
            alisFiyatlCol.DefaultCellStyle.Format = "0.00"
            alisFiyatlCol.DefaultCellStyle.NullValue = "0.00"
            alisFiyatlCol.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            bgrd.Columns.Add(alisFiyatlCol)
            ' A sort would move the blank last row away from the end, where it is looked for.
            For Each c As DataGridViewColumn In bgrd.Columns : c.SortMode = DataGridViewColumnSortMode.NotSortable : Next

            ' dv wraps the freshly loaded source. It must be rebuilt on every reload because
            ' callers add rows to its table. The grid has no new row of its own (under Mono a
            ' click into a bound grid's new row adds empty rows and throws): a blank last row is
            ' typed into instead, and CellEndEdit adds the next.
            dv = New DataView(bgrd.DataSource)
            ' Because dv's table is the grid's source, this row shows up as the grid's last row.
            dv.Table.Rows.Add()
        Catch ex As Exception
            ' Any load or layout failure is shown in a message box; the grid can then be left
            ' without columns.
            MessageBox.Show(ex.Message, ex.GetType().ToString)
        Finally
            ' Kapat runs on both paths, after success or failure.
            vt.Kapat()
        End Try
    End Sub

    ''' <summary>
    ''' Links the note chosen in tumu to the current stock, then refills bizimkiler so it lists the
    ''' stock's notes again; nothing happens while no stock ID is set.
    ''' </summary>
    Private Sub eklebtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles eklebtn.Click
        On Error Resume Next
        If idisi.Text.Trim <> "" Then
            Dim vt As New DAL
            Dim sql_satir As String = "INSERT INTO STOKNOT (STOKID,NOTID) VALUES(" & _
                                        idisi.Text & "," & tumu.SelectedValue.ToString & ")"
            vt.kaydet_Satir(sql_satir)
            vt.list_Doldur("SELECT ID, ADI FROM STOKNOTLARI WHERE STOKID =" & idisi.Text, bizimkiler)
        End If
        Err.Clear()
    End Sub

    Private Sub cikarbtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cikarbtn.Click
        On Error Resume Next
        If idisi.Text.Trim <> "" Then
            Dim vt As New DAL
            ' Removes the link for the note selected in bizimkiler and refreshes that list.
            Dim sql_satir As String = "DELETE FROM STOKNOT  WHERE STOKID=" & idisi.Text & " And NOTID=" & bizimkiler.SelectedValue.ToString
            vt.kaydet_Satir(sql_satir)
            vt.list_Doldur("SELECT ID, ADI FROM STOKNOTLARI WHERE STOKID =" & idisi.Text, bizimkiler)
        End If
        Err.Clear()
    End Sub

    Private Sub bgrd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles bgrd.KeyDown
        ' Delete leaves the blank last row, the place for a new barcode, as it left the grid's own new row.
        If e.KeyCode = Keys.Delete Then bgrd.Rows(bgrd.Rows.Count - 1).Selected = False
    End Sub

    Private Sub bgrd_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles bgrd.MouseDown
        ' Runs on each mouse press in the grid, before the grid handles the click.
        bos_duzenlemeyi_bitir(bgrd)
    End Sub

    ''' <summary>
    ''' Runs when a cell edit ends: keeps the blank last row, defaults the unit, checks barcodes for
    ''' duplicates, and links FIYAT1, the purchase price and the margin in NumericUpDown4.
    ''' </summary>
    Private Sub bgrd_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles bgrd.CellEndEdit
        On Error Resume Next
        ' Typing into the blank last row keeps a blank row after it (see gd_yap); the unit, which
        ' every row is given anyway, is not typing.
        If e.RowIndex = bgrd.Rows.Count - 1 AndAlso e.ColumnIndex <> 2 AndAlso Convert.ToString(bgrd(e.ColumnIndex, e.RowIndex).Value) <> "" Then dv.Table.Rows.Add() : bos_satira_in(bgrd, e)
        ' The barcode is read whatever column was edited, because the duplicate query below is
        ' built from it.
        Dim barkod_geldi As String = bgrd.Rows(e.RowIndex).Cells(3).Value.ToString
        Dim sql_text As String = ""
        ' A row without a numeric unit is given unit 1.
        If Not IsNumeric(bgrd.Rows(e.RowIndex).Cells(2).Value) Then
            bgrd.Item("BIRIMID", e.RowIndex).Value = 1
        End If

        ' The query looks for the barcode on any stock other than the current one, so a card's own
        ' barcodes do not count as duplicates.
        sql_text = "SELECT STOKID, BARKOD FROM STOKBARKOD WHERE BARKOD = '" _
                    & barkod_geldi.Replace("'", "''") & "' AND STOKID <> " & idisi.Text.Trim

        ' Only an edit of the barcode column itself (index 3) with a non-empty value is checked.
        If (barkod_geldi <> "") And (e.ColumnIndex = 3) Then
            If barkodlar_hst.ContainsKey(barkod_geldi.ToString) Then
                ' For a new card any hit in barkodlar_hst is a duplicate; for a saved card the
                ' database query confirms the barcode belongs to another stock. A duplicate is
                ' shown with the owner's name and the cell is emptied.
                If idisi.Text = "" Or idisi.Text = "0" Then

                    Using OtomatikMesaj
                        OtomatikMesaj.ek_masaj = barkod_geldi & vbCrLf & dil_Sec.MsgBox_Mesaj(Me, "barkodzatenvar") & vbCrLf _
                        & barkodlar_hst.Item(barkod_geldi).ToString
                        OtomatikMesaj.ShowDialog()
                        bgrd.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = ""
                    End Using
                Else
                    Dim vt As New DAL
                    If vt.varmi(sql_text, DAL.varmi_tip.deger_kontrol) Then

                        Using OtomatikMesaj
                            OtomatikMesaj.ek_masaj = barkod_geldi & vbCrLf & dil_Sec.MsgBox_Mesaj(Me, "barkodzatenvar") & vbCrLf _
                                & barkodlar_hst.Item(barkod_geldi).ToString
                            OtomatikMesaj.ShowDialog()
                            bgrd.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = ""
                        End Using

                    End If
                End If
            End If
        ElseIf e.ColumnIndex = 9 Then
            ' Editing the purchase price (cell 9) sets FIYAT1 to purchase × (100 + margin) / 100,
            ' rounded by _yuvarla: purchase 10 with margin 25 gives 12.5 before rounding. Nothing
            ' changes while the margin is 0 or the price is empty or 0.
            If Not IsDBNull(bgrd.Rows(e.RowIndex).Cells(9).Value) Then
                If bgrd.Rows(e.RowIndex).Cells(9).Value <> 0 Then
                    If NumericUpDown4.Value <> 0 Then
                        bgrd.Rows(e.RowIndex).Cells(4).Value = _yuvarla((bgrd.Rows(e.RowIndex).Cells(9).Value / 100) * (100 + CDbl(NumericUpDown4.Value)))
                    End If
                End If
            End If
        ElseIf e.ColumnIndex = 4 Then
            If Not IsDBNull(bgrd.Rows(e.RowIndex).Cells(9).Value) Then
                If bgrd.Rows(e.RowIndex).Cells(9).Value <> 0 Then
                    If NumericUpDown4.Value <> 0 Then
                        ' Editing FIYAT1 works the margin back out: FIYAT1 12.5 over purchase 10
                        ' gives 12.5 × 100 / 10 − 100 = 25. Setting it raises ValueChanged, which
                        ' recomputes FIYAT1 on every row with a purchase price.
                        NumericUpDown4.Value = _
                        ((bgrd.Rows(e.RowIndex).Cells(4).Value * 100) / bgrd.Rows(e.RowIndex).Cells(9).Value) - 100
                    End If
                End If
            End If
        End If

        If Err.Number Then
            Dim err1 As New Errorr
            err1.WriteLog(Me.Name & "_bgrd.cellEndEdit" & Err.Description, "")
        End If
        Err.Clear()
    End Sub
    Private Sub bgrd_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles bgrd.EditingControlShowing
        ' Every editing control gets numeric_tus; it filters only the barcode and price columns
        ' (index above 2).
        AddHandler e.Control.KeyPress, AddressOf numeric_tus
        If TypeOf e.Control Is ComboBox Then
            Dim birim As ComboBox = CType(e.Control, ComboBox)
            ' Under Mono the unit combo's edit cannot be committed (see bgrd_DataError) and takes the
            ' next click: the edit ends when its list closes.
            RemoveHandler birim.DropDownClosed, AddressOf birim_secildi : AddHandler birim.DropDownClosed, AddressOf birim_secildi
            ' The combo shows the unit last chosen on any row: only a unit chosen in this edit is written.
            birim_secimi = False
            ' Removing before adding keeps one handler each on a combo that the grid reuses
            ' between edits.
            RemoveHandler birim.SelectionChangeCommitted, AddressOf birim_degisti : AddHandler birim.SelectionChangeCommitted, AddressOf birim_degisti
        End If
    End Sub

    ''' <summary>
    ''' Set by SelectionChangeCommitted during the current combo edit and cleared when the next one
    ''' starts.
    ''' </summary>
    Private birim_secimi As Boolean
    Private Sub birim_degisti(ByVal sender As Object, ByVal e As EventArgs)
        birim_secimi = True
    End Sub

    Private Sub birim_secildi(ByVal sender As Object, ByVal e As EventArgs)
        If Not bgrd.IsCurrentCellInEditMode Then Exit Sub
        ' The ID is written straight into the cell, and the combo's own pending edit is then
        ' thrown away by CancelEdit.
        If birim_secimi Then bgrd.CurrentCell.Value = CType(sender, ComboBox).SelectedValue
        bgrd.CancelEdit()
    End Sub

    ''' <summary>
    ''' Key filter for the grid's editing control: in columns above index 2 a comma is turned into a
    ''' point, then only digits, backspace and the point get through.
    ''' </summary>
    Public Sub numeric_tus(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        On Error Resume Next
        If bgrd.CurrentCell.ColumnIndex > 2 Then
            ' 44 is the comma's character code; it is rewritten before the check, so the point
            ' (46) passes the test below.
            If Convert.ToInt16(e.KeyChar) = 44 Then
                e.KeyChar = "."
            End If
            Dim kod As Integer = Convert.ToInt16(e.KeyChar)
            ' 48 to 57 are the ASCII digits and 8 is backspace; anything else is swallowed, so
            ' letters cannot be typed into barcodes or prices.
            If (kod >= 48 AndAlso kod <= 57) OrElse kod = 8 OrElse kod = 46 Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        End If
        If Err.Number Then
            Dim err1 As New Errorr
            err1.WriteLog(Me.Name & "_muneric_tus" & Err.Description, "")
        End If
        Err.Clear()
    End Sub

    Private Sub resim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles resim.Click
        On Error Resume Next
        ' Picks a JPEG file; its path goes into TextBox1, whose TextChanged handler then shows the
        ' image.
        Dim openFileDialog1 As New OpenFileDialog

        ' Set the initial directory, filter, and RestoreDirectory properties.
        openFileDialog1.Title = "Open File Dialog"
        openFileDialog1.InitialDirectory = "C:\"
        openFileDialog1.Filter = "Jpeg File (*.jpg)|*.jpg"
        openFileDialog1.FilterIndex = 2
        openFileDialog1.RestoreDirectory = True

        ' Call ShowDialog and check for a DialogResult of OK.
        If openFileDialog1.ShowDialog() = DialogResult.OK Then
            ' Pass the file path to the textbox.
            TextBox1.Text = openFileDialog1.FileName
        End If
        Err.Clear()

    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        On Error Resume Next
        If TextBox1.Text.Trim <> "" Then
            ' Only a path to an existing file is loaded; the image is zoomed to fit the picture
            ' box.
            If System.IO.File.Exists(TextBox1.Text) = True Then
                resim.BackgroundImage = System.Drawing.Image.FromFile(TextBox1.Text)
                resim.BackgroundImageLayout = ImageLayout.Zoom
            End If
        End If
        Err.Clear()
    End Sub

    Private Sub webcam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles webcambtn.Click
        On Error Resume Next
        ' The camera needs a stock ID, which it receives as the image name; the path it returns
        ' goes into TextBox1 and so is previewed.
        If idisi.Text <> "" Then
            Using web As New webcam
                web.resimadi = idisi.Text
                web.kimacti = "S"
                web.ShowDialog()
                TextBox1.Text = web.yol
            End Using
        End If
        Err.Clear()
    End Sub

    Private Sub aciklama_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles aciklama.GotFocus
        aciklamadaCursor()
    End Sub

    Private Sub aciklama_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles aciklama.KeyDown
        aciklamadaCursor()
    End Sub

    Private Sub aciklamadaCursor()
        On Error Resume Next
        Dim satirpos As Integer
        Dim columnpos As Integer
        ' Shows the caret's line and column, both counted from 0: a caret at index 10 on a line
        ' starting at index 8 shows column 2. On KeyDown the key has not yet acted, so the
        ' position shown is the one before it.
        Dim pos As Integer = aciklama.SelectionStart
        satirpos = aciklama.GetLineFromCharIndex(pos)
        columnpos = pos - aciklama.GetFirstCharIndexFromLine(satirpos)
        satirx.Text = satirpos
        colonx.Text = columnpos
        Err.Clear()
    End Sub

    Private Sub stokadi_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles stokadi.KeyDown
        On Error Resume Next
        ' Enter in the name box: an empty name starts a new card, digits are taken as a barcode,
        ' and any other text is matched against loaded stock names.
        If e.KeyCode = Keys.Enter Then
            If stokadi.Text.Trim = "" Then
                yeni_b()
            Else
                Dim vt As New DAL : Dim idx As String = ""
                If IsNumeric(stokadi.Text.Trim) Then
                    ' A known barcode opens its stock; an unknown one starts a new card for it
                    ' through barkod_danbul.
                    idx = vt.Degerver("SELECT STOKID FROM STOKBARKOD WHERE BARKOD = '" & stokadi.Text.Trim.Replace("'", "''") & "'")
                    If idx <> "" Then
                        bul(idx)
                    Else
                        barkod_danbul(stokadi.Text.Trim)
                    End If
                ElseIf stoklar_hst.ContainsValue(stokadi.Text.Trim) Then
                    ' The first entry whose trimmed name equals the typed text opens; Hashtable
                    ' order is not defined, so with two stocks of the same name either may come
                    ' up. Text with no match does nothing.
                    Dim x As IDictionaryEnumerator = stoklar_hst.GetEnumerator
                    Dim gec As Object
                    While x.MoveNext
                        gec = x.Current
                        If gec.Value.ToString.Trim = stokadi.Text.Trim Then
                            bul(gec.KEY)
                            Exit While
                        End If
                    End While
                End If
            End If
        End If
        If Err.Number Then
            Dim err1 As New Errorr
            err1.WriteLog(Me.Name & "_stokadi_keydown" & Err.Description, "")
        End If
        Err.Clear()
    End Sub

    Private Sub plukoduverbtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles plukoduverbtn.Click
        On Error Resume Next
        Dim vt As New DAL
        ' This local string hides the form's net_barkod collection inside this handler and the
        ' generators below.
        Dim net_barkod As String
        net_barkod = "SELECT ISNULL(MAX(CONVERT(int,BARKOD)),0) +1 AS BARKOD " & _
                    "From STOKBARKOD WHERE     ({ fn LENGTH(BARKOD) } < 7)"
        ' Next short code: the highest numeric barcode shorter than 7 characters plus 1, or 1 when
        ' there is none (existing 41 and 102 give 103). It goes into the right-clicked row with
        ' unit 1, and the grid is enabled again.
        bgrd.Item("BIRIMID", satirno).Value = 1
        bgrd.Rows(satirno).Cells(3).Value = vt.Degerver(net_barkod)
        otomatikbarkodgrp.Visible = False
        bgrd.Enabled = True
        Err.Clear()
    End Sub

    Private Sub trezitartimkoduverbtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles trezitartimkoduverbtn.Click
        On Error Resume Next
        Dim vt As New DAL
        ' Next weighing code: the highest 7-character barcode starting with _TERAZITARTIM1_ plus
        ' 1; with none, a prefix P yields P00001. This row gets unit 2, the only generator that
        ' does not use unit 1.
        Dim net_barkod As String
        net_barkod = "SELECT  ISNULL(MAX(CONVERT(int,BARKOD))," & _TERAZITARTIM1_ & "00000)+1 AS BARKOD" & _
        " From STOKBARKOD WHERE ({ fn LENGTH(BARKOD) } = 7) AND (SUBSTRING(BARKOD, 1, 2)='" & _TERAZITARTIM1_ & "')"
        bgrd.Item("BIRIMID", satirno).Value = 2
        bgrd.Rows(satirno).Cells(3).Value = vt.Degerver(net_barkod)
        otomatikbarkodgrp.Visible = False
        bgrd.Enabled = True
        Err.Clear()
    End Sub

    Private Sub siradakibarkodean13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles siradakibarkodean13.Click
        On Error Resume Next
        Dim vt As New DAL
        ' Next 13-digit code: the highest first 12 digits among 13-character barcodes starting
        ' with 99, plus 1, or 999000000001 with none. barkod_Checksum, given length 13, produces
        ' the value written to the cell.
        Dim net_barkod As String
        net_barkod = "SELECT  ISNULL(MAX(CONVERT(bigint,SUBSTRING(BARKOD,1,12))),999000000000)+1 AS BARKOD" & _
            " From STOKBARKOD WHERE ({ fn LENGTH(BARKOD) } = 13) AND (SUBSTRING(BARKOD, 1, 2)='99')"
        bgrd.Item("BIRIMID", satirno).Value = 1
        bgrd.Rows(satirno).Cells(3).Value = vt.barkod_Checksum(vt.Degerver(net_barkod), 13)
        otomatikbarkodgrp.Visible = False
        bgrd.Enabled = True
        Err.Clear()
    End Sub

    Private Sub siradakibarkodean8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles siradakibarkodean8.Click
        On Error Resume Next
        Dim vt As New DAL
        ' Same scheme for 8 characters: the highest first 7 digits of barcodes starting with 9
        ' plus 1 (9900001 with none), passed to barkod_Checksum with length 8.
        Dim net_barkod As String
        net_barkod = "SELECT  ISNULL(MAX(CONVERT(int,SUBSTRING(BARKOD,1,7))),9900000)+1 AS BARKOD" & _
            " From STOKBARKOD WHERE ({ fn LENGTH(BARKOD) } = 8) AND (SUBSTRING(BARKOD, 1, 1)='9')"
        bgrd.Item("BIRIMID", satirno).Value = 1
        bgrd.Rows(satirno).Cells(3).Value = vt.barkod_Checksum(vt.Degerver(net_barkod), 8)
        otomatikbarkodgrp.Visible = False
        bgrd.Enabled = True
        Err.Clear()
    End Sub

    Private Sub treziadetkoduverbtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles treziadetkoduverbtn.Click
        On Error Resume Next
        Dim vt As New DAL
        ' Same as the weighing code but for the _TERAZIADET_ prefix, with unit 1.
        Dim net_barkod As String
        net_barkod = "SELECT  ISNULL(MAX(CONVERT(int,BARKOD))," & _TERAZIADET_ & "00000)+1 AS BARKOD " & _
                    "From STOKBARKOD WHERE ({ fn LENGTH(BARKOD) } = 7) AND (SUBSTRING(BARKOD, 1, 2)='" & _TERAZIADET_ & "')"
        bgrd.Item("BIRIMID", satirno).Value = 1
        bgrd.Rows(satirno).Cells(3).Value = vt.Degerver(net_barkod)
        otomatikbarkodgrp.Visible = False
        bgrd.Enabled = True
        Err.Clear()
    End Sub

    Private Sub trezitutarbarkoduver_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles trezitutarbarkoduver.Click
        On Error Resume Next
        Dim vt As New DAL
        ' Same as the weighing code but for the _TERAZITUTAR_ prefix, with unit 1.
        Dim net_barkod As String
        net_barkod = "SELECT  ISNULL(MAX(CONVERT(int,BARKOD))," & _TERAZITUTAR_ & "00000)+1 AS BARKOD " & _
                 "From STOKBARKOD WHERE ({ fn LENGTH(BARKOD) } = 7) AND (SUBSTRING(BARKOD, 1, 2)='" & _TERAZITUTAR_ & "')"
        bgrd.Item("BIRIMID", satirno).Value = 1
        bgrd.Rows(satirno).Cells(3).Value = vt.Degerver(net_barkod)
        otomatikbarkodgrp.Visible = False
        bgrd.Enabled = True
        Err.Clear()
    End Sub

    Private Sub bgrd_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles bgrd.CellMouseClick
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If bgrd.Rows.Count >= e.RowIndex Then
                ' Remembers which row the generator buttons will fill and appends a blank row to
                ' dv's table. The grid is disabled until a generator or vazgec re-enables it.
                satirno = e.RowIndex
                dv.Table.Rows.Add()
                bgrd.DataSource = dv
            End If
            ' A right click shows the generator panel and locks the grid until a generator button
            ' or vazgec closes it.
            otomatikbarkodgrp.Visible = True
            bgrd.Enabled = False
        End If
        Err.Clear()

    End Sub

    Private Sub anaGrp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles anaGrp.Click
        ' Clicking the main area only hides the generator panel.
        otomatikbarkodgrp.Visible = False
    End Sub

    Private Sub etiketyazBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles etiketyazBtn.Click
        On Error Resume Next
        Using etiketYaz
            ' The label dialog starts with the first row's barcode.
            etiketYaz.ilk_yazilacak = bgrd.Rows(0).Cells(3).Value
            etiketYaz.ShowDialog()
        End Using
        Err.Clear()
    End Sub

    Private Sub miktar_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles miktar.KeyPress
        On Error Resume Next
        ' Backspace passes. Comma and point both become a point, C or c empties the field, and
        ' every other non-digit is swallowed.
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) = 44 Then
                e.KeyChar = "."
            ElseIf Asc(e.KeyChar) = 46 Then
                e.KeyChar = "."
            ElseIf e.KeyChar = "c" Or e.KeyChar = "C" Then
                e.Handled = True
                miktar.Text = ""
            ElseIf Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
        Err.Clear()
    End Sub

    Private Sub STOKYOLLA_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles STOKYOLLA.DoWork
        On Error Resume Next
        Dim barkod_al As String
        Dim vt As New DAL : barkod_al = ""
        ' Runs on the worker thread and only looks at the first grid row's barcode.
        barkod_al = bgrd.Rows(0).Cells(3).Value.ToString.Trim
        ' Only 8- or 13-character codes are uploaded, and only when they do not start with 99 or a
        ' scale prefix, so the codes generated here are never sent.
        If barkod_al.Length = 8 Or barkod_al.Length = 13 Then ' net barkodunu teraziböülümlerine denk gelmemesi için
            If (barkod_al <> "") And (Mid(barkod_al, 1, 2) <> "99") _
                And (Mid(barkod_al, 1, 2) <> _TERAZIADET_) And (Mid(barkod_al, 1, 2) <> _TERAZITARTIM1_) _
                    And (Mid(barkod_al, 1, 2) <> _TERAZITARTIM2_) And (Mid(barkod_al, 1, 2) <> _TERAZITARTIM3_) _
                        And (Mid(barkod_al, 1, 2) <> _TERAZITUTAR_) Then ' otomatik alınanlar olmaasın diye
                ' Codes already known online are skipped.
                If Not net_barkod.ContainsKey(barkod_al) Then
                    If barkod_al.Length = 8 Then
                        ' The check digit is verified by recomputing the code from its first 7 (or
                        ' 12) characters; only an exact match is sent with the card's name.
                        If barkod_al = vt.barkod_Checksum(Mid(barkod_al, 1, 7), 8) Then
                            vt.kaydet_Satir_net(barkod_al, stokadi.Text.Trim)
                        End If
                    ElseIf barkod_al.Length = 13 Then
                        If barkod_al = vt.barkod_Checksum(Mid(barkod_al, 1, 12), 13) Then
                            vt.kaydet_Satir_net(barkod_al, stokadi.Text.Trim)
                        End If
                    End If

                End If
            End If
        End If
        Err.Clear()
    End Sub

    Private Sub vazgec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles vazgec.Click
        ' Closes the generator panel without writing anything and unlocks the grid.
        otomatikbarkodgrp.Visible = False
        bgrd.Enabled = True
    End Sub

    Private Sub kapat_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles kapat.Click
        Me.Close()
    End Sub

    Private Sub NumericUpDown4_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown4.ValueChanged
        On Error Resume Next
        ' A new margin reprices every row that has a purchase price above 0: FIYAT1 = purchase ×
        ' (100 + margin) / 100, rounded by _yuvarla.
        For k = 0 To bgrd.Rows.Count - 1
            If bgrd.Rows(k).Cells(9).Value > 0 Then
                bgrd.Rows(k).Cells(4).Value = _yuvarla((bgrd.Rows(k).Cells(9).Value / 100) * (100 + CDbl(NumericUpDown4.Value)))

            End If
        Next
        Err.Clear()
    End Sub

    Private Sub bgrd_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles bgrd.DataError
        ' Mono's unit combo commits the unit's name, which BIRIMID refuses: the chosen unit's ID is
        ' written instead and the edit closed.
        If TypeOf bgrd.EditingControl Is ComboBox Then birim_secildi(bgrd.EditingControl, e) : Exit Sub
        ' Otherwise, when the helper reports the error as handled, no message is shown; any other
        ' bad value gets the wrong-value message.
        If bos_duzenlemeyi_bitir(bgrd) Then Exit Sub
        Using OtomatikMesaj
            OtomatikMesaj.ekran_mesaji = "yanlisdegergirdiniz"
            OtomatikMesaj.ShowDialog()
        End Using
    End Sub

    Private Sub stokkart_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles stokkart.MouseDown
        ' Releases the mouse capture on stokkart, then hands a message built on the form's own
        ' handle to DefWndProc.
        stokkart.Capture = False
        Dim m As System.Windows.Forms.Message = System.Windows.Forms.Message.Create(Me.Handle, &HA1, New System.IntPtr(2), System.IntPtr.Zero)
        Me.DefWndProc(m)
    End Sub

    Private Sub WF_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles WF.DoWork
        Dim vt As New DAL
        ' Fills stoklar_hst off the UI thread; until this finishes, name lookups in
        ' stokadi_KeyDown find nothing.
        vt.STOK_ADALARI(stoklar_hst)
    End Sub

    Private Sub WF_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles WF.RunWorkerCompleted
        Dim vt As New DAL
        ' BackgroundWorker raises this on the thread that started it, so the name box's
        ' autocomplete is set up on the UI thread.
        vt.auto_Complate_text_hazirHastable_stok(stokadi)
    End Sub



End Class
