''' <summary>
''' Edits and stores a document made of a header (account, location, date, note, total) and grid
''' lines of stock items, and loads an existing one when _ID is non-zero. Stock lines are filled
''' from the database by ID, barcode or name. Each edit to quantity, the two price columns or the
''' discount recomputes the line amount through hesap, which also refreshes TOPLAM. A
''' BackgroundWorker fills hstbls with stock names during load, and the hidden TextBox stok later
''' supplies the autocomplete list for the name column. Saving first deletes any earlier lines of
''' the same _ID, then sends header, lines and a CARIHESAP row in one row_Save_TRANS call, then
''' updates each barcode's ALISFIYATI. Handlers run under On Error Resume Next, so a failing
''' statement is skipped; several of them then log Err.Description through Errorr.
''' </summary>
Public Class stokGrisFrm

    ''' <summary>
    ''' Maps keys to names for cariAdiT. It is filled by auto_Complate_text at load and searched by
    ''' value in cariAdi_TextChanged to turn a typed name back into its key.
    ''' </summary>
    Dim hstbl As New Collections.Hashtable
    ''' <summary>
    ''' Stock map filled by STOK_ADALARI on the background worker. grd_CellEndEdit searches it by
    ''' value for a typed name and uses the matching key as the stock ID; until WF finishes it may
    ''' be empty, so name lookups then clear column 0.
    ''' </summary>
    Dim hstbls As New Collections.Hashtable
    ''' <summary>
    ''' Serves only as the holder of an autocomplete list; grd_EditingControlShowing copies its
    ''' AutoCompleteCustomSource onto the name column's editor.
    ''' </summary>
    Dim stok As New TextBox
    ''' <summary>
    ''' Header ID of the loaded document, with 0 meaning a new one. bul reads by it, kayit_Click
    ''' deletes its old lines and replaces it with the ID from dal.E, and sil_Click resets it to 0.
    ''' </summary>
    Public _ID As Integer = 0

    ''' <summary>
    ''' Runs on a worker thread, so it only fills hstbls and touches no control.
    ''' </summary>
    Private Sub WF_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles WF.DoWork
        Dim dal As New DAL
        dal.STOK_ADALARI(hstbls)
    End Sub

    ''' <summary>
    ''' Raised back on the UI thread after DoWork ends, so the stok TextBox can be filled here.
    ''' </summary>
    Private Sub WF_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles WF.RunWorkerCompleted

        Dim dal As New DAL
        dal.auto_Complate_text_hazirHastable_stok(stok)

    End Sub

    ''' <summary>
    ''' Steps run in this order: the language is applied, the location combo and account
    ''' autocomplete are filled, the stock worker starts, and then either bul loads the document or
    ''' the empty grid is prepared. Grid sizing comes last so it sees the loaded rows.
    ''' </summary>
    Private Sub stokGris_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        On Error Resume Next

        Dim dal As New DAL
        Dim lang As New Language
        lang.dilSecimi(Me)

        ' Only locations with USTID = 0 are offered.
        dal.combo_Doldur("SELECT ID, ADI FROM LOKASYON WHERE USTID = 0", lokasyonlar)

        hstbl = dal.auto_Complate_text("SELECT ID,ADI FROM CARI", cariAdiT, False)

        ' The worker runs alongside bul, so the stock-name autocomplete may not be ready when the
        ' first rows appear.
        WF.RunWorkerAsync()

        If _ID <> 0 Then
            bul()
        Else
            genleDegiskenler.grd_duzenle(grd)
        End If
        genleDegiskenler.grd_boy_ayarla(grd)

        ' Err holds only the most recent error, so earlier failures in this method are not logged.
        If Err.Number <> 0 Then
            Dim errr As New Errorr
            errr.WriteLog(Me.Name & "_load" & Err.Description, "")
        End If
        Err.Clear()
    End Sub

    ''' <summary>
    ''' Dispatches by edited column. Column 0 looks up by stock ID, 1 by barcode and 2 by name
    ''' through hstbls. Columns 4 and 8 recompute the line, while 5 and 6 convert between the two
    ''' prices using the rate in column 9 before recomputing.
    ''' </summary>
    Private Sub grd_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grd.CellEndEdit

        On Error Resume Next
        ' When yeni_satirda_sonra_calistir returns True, the handler stops here and this call does
        ' not process the edit.
        If yeni_satirda_sonra_calistir(grd, sender, e, AddressOf grd_CellEndEdit) Then Exit Sub

        Dim stok_kodu As String
        Dim ci As Integer
        Dim ri As Integer

        ci = e.ColumnIndex
        ri = e.RowIndex


        If ri >= 0 Then
            If ci = 0 Then
                ' Cell 0 goes to an Integer parameter, so a non-numeric entry raises a conversion
                ' error that Resume Next skips, and the row is left unchanged.
                stok_getir_stk_kodu(grd.Rows(ri).Cells(0).Value, ri)
            ElseIf ci = 1 Then
                stok_getir_barkod(grd.Rows(ri).Cells(1).Value, ri)
            ElseIf ci = 2 Then

                With grd

                    If ri < 0 Then
                        Exit Sub
                    End If

                    stok_kodu = .Rows(ri).Cells(2).Value
                    ' An empty name only repaints the grid and leaves the other cells as they are.
                    If stok_kodu.ToString = "" Then
                        .Refresh()
                    Else
                        ' The loop takes the key of the first entry whose value equals the name,
                        ' and stok_getir_stk_kodu then refills the whole row from that key.
                        If hstbls.ContainsValue(stok_kodu) Then
                            Dim kayitlar As IDictionaryEnumerator = hstbls.GetEnumerator
                            Do While kayitlar.MoveNext
                                Dim sec As Object = kayitlar.Current
                                If sec.Value = stok_kodu.ToString Then
                                    .Rows(ri).Cells(0).Value = sec.key
                                    stok_getir_stk_kodu(.Rows(ri).Cells(0).Value, ri)
                                    Exit Sub
                                End If
                            Loop
                        Else
                            ' An unknown name clears column 0 but keeps the rest of the row.
                            .Rows(ri).Cells(0).Value = ""
                        End If
                        Exit Sub
                    End If
                End With

            ElseIf ci = 4 Then
                If ri >= 0 Then
                    ' hesap runs only when quantity is filled and the column 6 price is non-zero.
                    If grd.Rows(ri).Cells(4).Value <> "" And grd.Rows(ri).Cells(6).Value <> 0 Then
                        hesap(ri)
                    End If
                End If
            ElseIf ci = 5 Then
                If ri >= 0 Then
                    ' The typed value is rounded by _yuvarla before column 6 is derived from it.
                    grd.Rows(ri).Cells(5).Value = _yuvarla(grd.Rows(ri).Cells(5).Value)
                    If grd.Rows(ri).Cells(4).Value <> "" Then
                        ' Example: with column 5 = 100 and column 9 = 18, column 6 becomes 100 /
                        ' 100 * 118 = 118.
                        grd.Rows(ri).Cells(6).Value = grd.Rows(ri).Cells(5).Value / 100 * (grd.Rows(ri).Cells(9).Value + 100)
                    End If

                    If grd.Rows(ri).Cells(6).Value.ToString <> "" And grd.Rows(ri).Cells(6).Value.ToString <> "" Then
                        hesap(ri)
                    End If

                End If
            ElseIf ci = 6 Then
                If ri >= 0 Then
                    grd.Rows(ri).Cells(6).Value = _yuvarla(grd.Rows(ri).Cells(6).Value)
                    If grd.Rows(ri).Cells(4).Value <> "" Then
                        ' Inverse of the column 5 rule: 118 / (100 + 18) * 100 = 100.
                        grd.Rows(ri).Cells(5).Value = grd.Rows(ri).Cells(6).Value / (100 + grd.Rows(ri).Cells(9).Value) * 100
                    End If

                    If grd.Rows(ri).Cells(6).Value.ToString <> "" And grd.Rows(ri).Cells(6).Value.ToString <> "" Then
                        hesap(ri)
                    End If
                End If
            ElseIf ci = 8 Then
                If ri >= 0 Then
                    ' A discount change recomputes the line only when the discount cell is not
                    ' empty.
                    If grd.Rows(ri).Cells(8).Value <> "" Then
                        hesap(ri)
                    End If
                End If
            End If
        End If

        If Err.Number <> 0 Then
            Dim errr As New Errorr
            errr.WriteLog(Me.Name & "_CellEndEdit" & Err.Description, "")
        End If
        Err.Clear()
    End Sub

    ''' <summary>
    ''' Recomputes line i's amount in column 7 from price, quantity and discount, then totals the
    ''' TUTAR column over the grid into TOPLAM, so it must run after any change to those cells.
    ''' </summary>
    Public Sub hesap(ByVal i As Integer)


        On Error Resume Next

        ' Example: price 118, quantity 2 and indirim_yuzdesi returning 10 give 118 * 2 / 100 * 90
        ' = 212.4 before rounding.
        grd.Rows(i).Cells(7).Value = _yuvarla((grd.Rows(i).Cells(6).Value * grd.Rows(i).Cells(4).Value / 100) * (100 - indirim_yuzdesi(grd.Rows(i).Cells(8).Value)))

        Dim TOPLAMTUTAR As Double

        Dim row As DataGridViewRow
        ' All rows are summed, so TOPLAM reflects the whole grid rather than only row i.
        For Each row In grd.Rows
            TOPLAMTUTAR += row.Cells("TUTAR").Value
        Next

        ' kayit_Click treats this text, when empty or "0.00", as a document without priced lines.
        TOPLAM.Text = _yuvarla(TOPLAMTUTAR.ToString)

        If Err.Number <> 0 Then
            Dim errr As New Errorr
            errr.WriteLog(Me.Name & "_hesap" & Err.Description, "")
        End If
        Err.Clear()

    End Sub

    ''' <summary>
    ''' Fills row satir's ID, barcode, name, column 6 price, discount and column 9 from the
    ''' STOKBARKOD row matching barkod. Quotes in the barcode are doubled before it is placed in the
    ''' SQL literal.
    ''' </summary>
    Public Sub stok_getir_barkod(ByVal barkod As String, ByVal satir As Integer)

        On Error Resume Next

        Dim dal As New DAL

        Dim sql As String = "SELECT STOK.ID,STOK.ADI,STOK.INDIRIM,DEPARTMAN.KDV,STOKBARKOD.BARKOD,STOKBARKOD.ALISFIYATI,BIRIM.ID AS BIRIM " & _
                                    "FROM BIRIM INNER JOIN STOKBARKOD ON BIRIM.ID = STOKBARKOD.BIRIMID RIGHT OUTER JOIN STOK " & _
                                    "ON STOKBARKOD.STOKID = STOK.ID LEFT OUTER JOIN DEPARTMAN ON dbo.STOK.DEPARTMANID = dbo.DEPARTMAN.ID " & _
                                    "WHERE STOKBARKOD.BARKOD ='" & Replace(barkod, "'", "''") & "'"
        Dim Dr As SqlClient.SqlDataReader
        Dr = dal.data_redaer(sql)


        ' Each returned record overwrites the same grid row, so with several matches the last one
        ' read stays.
        If Dr.HasRows() Then
            Do While Dr.Read = True
                grd.Rows(satir).Cells(0).Value = Dr.Item("ID").ToString
                grd.Rows(satir).Cells(1).Value = Dr.Item("BARKOD").ToString
                grd.Rows(satir).Cells(2).Value = Dr.Item("ADI").ToString
                grd.Rows(satir).Cells(6).Value = _yuvarla(Dr.Item("ALISFIYATI").ToString)
                grd.Rows(satir).Cells(8).Value = Dr.Item("INDIRIM").ToString
                grd.Rows(satir).Cells(9).Value = Dr.Item("KDV").ToString
            Loop
        Else

            ' For an unknown barcode, stokFRM opens with dis_barkod prefilled. After it closes,
            ' the lookup runs again so a barcode created there fills the row.
            Using stokFRM
                stokFRM.dis_barkod = barkod
                stokFRM.ShowDialog()
            End Using
            stok_getir_barkod(barkod, satir)

        End If

        If Dr IsNot Nothing Then Dr.Close()
        If Err.Number <> 0 Then
            Dim errr As New Errorr
            errr.WriteLog(Me.Name & "_stok_getir_barkod" & Err.Description, "")
        End If
        Err.Clear()
    End Sub

    ''' <summary>
    ''' Same fill as stok_getir_barkod, but keyed by STOK.ID. The outer joins return the stock even
    ''' without a barcode row, which leaves barcode and price empty. An ID with no stock leaves the
    ''' row untouched.
    ''' </summary>
    Public Sub stok_getir_stk_kodu(ByVal stok_Id As Integer, ByVal satir As Integer)

        On Error Resume Next

        Dim dal As New DAL

        Dim sql As String = "SELECT STOK.ID,STOK.ADI,STOK.INDIRIM,DEPARTMAN.KDV,STOKBARKOD.BARKOD,STOKBARKOD.ALISFIYATI,BIRIM.ID AS BIRIM FROM BIRIM INNER JOIN " & _
                                   "STOKBARKOD ON BIRIM.ID = STOKBARKOD.BIRIMID RIGHT OUTER JOIN STOK ON STOKBARKOD.STOKID = STOK.ID LEFT " & _
                                   "OUTER JOIN DEPARTMAN ON dbo.STOK.DEPARTMANID = dbo.DEPARTMAN.ID WHERE STOK.ID =" & stok_Id

        Dim Dr As SqlClient.SqlDataReader
        Dr = dal.data_redaer(sql)

        ' A stock with several barcodes returns several records, and the last one read fills the
        ' row.
        If Dr.HasRows() Then
            Do While Dr.Read = True
                grd.Rows(satir).Cells(0).Value = Dr.Item("ID").ToString
                grd.Rows(satir).Cells(1).Value = Dr.Item("BARKOD").ToString
                grd.Rows(satir).Cells(2).Value = Dr.Item("ADI").ToString
                grd.Rows(satir).Cells(6).Value = _yuvarla(Dr.Item("ALISFIYATI").ToString)
                grd.Rows(satir).Cells(8).Value = Dr.Item("INDIRIM").ToString
                grd.Rows(satir).Cells(9).Value = Dr.Item("KDV").ToString
            Loop
        End If

        If Dr IsNot Nothing Then Dr.Close()
        If Err.Number <> 0 Then
            Dim errr As New Errorr
            errr.WriteLog(Me.Name & "_stok_getir_stk_kodu" & Err.Description, "")
        End If
        Err.Clear()
    End Sub

    ''' <summary>
    ''' Keeps cariAdiT.Tag in step with the text. Tag becomes the key of the first entry whose name
    ''' equals the text exactly, or 0 when no name matches.
    ''' </summary>
    Private Sub cariAdi_TextChanged(sender As System.Object, e As System.EventArgs) Handles cariAdiT.TextChanged

        On Error Resume Next


        If hstbl.ContainsValue(cariAdiT.Text) Then

            Dim kayitlar As IDictionaryEnumerator = hstbl.GetEnumerator
            Do While kayitlar.MoveNext
                Dim sec As Object = kayitlar.Current
                If sec.Value = cariAdiT.Text Then
                    cariAdiT.Tag = sec.key
                    Exit Do
                End If
            Loop
        Else
            cariAdiT.Tag = 0
        End If

        Err.Clear()
    End Sub

    ''' <summary>
    ''' Validates the form, then builds an ArrayList of Hashtables, each naming a TABLO and an IS
    ''' action, for row_Save_TRANS. The barcode price updates run only after that call reports
    ''' success.
    ''' </summary>
    Private Sub kayit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles kayit.Click

        On Error Resume Next

        Dim dal As New DAL

        Dim list_deger As New ArrayList
        Dim st As New ArrayList
        Dim sql As String = ""
        Dim CARPAN As Double = 1
        Dim hs_m As New Collections.Hashtable
        Dim hs_m_sil As New Collections.Hashtable

        ' Saving is refused when Tag is the empty string, which yeni_Click and sil_Click leave
        ' behind; after any text change Tag holds a key or 0. An empty or "0.00" TOPLAM is refused
        ' next.
        If cariAdiT.Tag.ToString = "" Then

            Using OtomatikMesaj
                OtomatikMesaj.ekran_mesaji = "cariyok"
                OtomatikMesaj.ShowDialog()
            End Using

        ElseIf TOPLAM.Text = "" Or TOPLAM.Text = "0.00" Then

            Using OtomatikMesaj
                OtomatikMesaj.ekran_mesaji = "fisSatiriyok"
                OtomatikMesaj.ShowDialog()
            End Using

        Else

            ' For an existing document, its FISDETAY lines are deleted in a separate call and _ID
            ' is reset to 0. The header below is then sent with ID 0, and every line is inserted
            ' fresh.
            If _ID <> 0 Then
                hs_m_sil.Add("FISID", _ID)
                hs_m_sil.Add("TABLO", "FISDETAY")
                hs_m_sil.Add("IS", "SIL")
                list_deger.Add(hs_m_sil)
                dal.row_Save_TRANS(list_deger)
                _ID = 0
            End If
            ' Empties the list so the delete request is not sent again with the save.
            list_deger.Clear()

            ' The header's TUTAR is the displayed TOPLAM text. PERSONELID, like KASANO and
            ' _ANAPARABIRIMI below, comes from outside this form.
            hs_m.Add("ID", _ID)
            hs_m.Add("TABLO", "BASLIK")
            hs_m.Add("LOKASYONID", lokasyonlar.SelectedValue)
            hs_m.Add("MASAID", "0")
            hs_m.Add("MASALOKASYONID", "0")
            hs_m.Add("CARIID", cariAdiT.Tag)
            hs_m.Add("TARIH", tarihi.Value)
            hs_m.Add("INDIRIMTUTAR", "0")
            hs_m.Add("PERSONELID", personel_ID)
            hs_m.Add("TUTAR", TOPLAM.Text)
            hs_m.Add("NOTU", belgeno.Text)
            hs_m.Add("IS", "KAYIT")
            list_deger.Add(hs_m)

            st.Clear()

            ' Count - 2 leaves out the final grid row, the same row kapat_Click_1 disregards when
            ' it prompts only for Count > 1.
            For i As Integer = 0 To grd.Rows.Count - 2
                Dim hs As New Collections.Hashtable
                ' CARPAN comes from the barcode's BIRIM and falls back to 1 through ISNULL when
                ' the barcode has no unit.
                sql = "SELECT ISNULL(BIRIM.CARPAN,1) FROM STOKBARKOD LEFT OUTER JOIN BIRIM ON STOKBARKOD.BIRIMID = BIRIM.ID WHERE STOKBARKOD.BARKOD = '" & Replace(CStr(grd.Rows(i).Cells(1).Value), "'", "''") & "'"
                CARPAN = dal.Degerver(sql)
                hs.Add("ID", "")
                hs.Add("TABLO", "FISDETAY")
                ' FISID is the literal FOREGEN_KEY, the same marker the CARIHESAP row carries, not
                ' a real ID.
                hs.Add("FISID", "FOREGEN_KEY")
                hs.Add("STOKID", grd.Rows(i).Cells(0).Value)
                hs.Add("BARKOD", grd.Rows(i).Cells(1).Value)
                hs.Add("CARPAN", CARPAN)
                hs.Add("YON", "1")
                hs.Add("MIKTAR", grd.Rows(i).Cells(4).Value)
                hs.Add("FIYAT", grd.Rows(i).Cells(6).Value)
                hs.Add("TUTAR", grd.Rows(i).Cells(7).Value)
                hs.Add("KDV", grd.Rows(i).Cells(9).Value)
                hs.Add("INDIRIM", grd.Rows(i).Cells(8).Value)
                hs.Add("PUAN", "0")
                hs.Add("DURUM", "5")
                hs.Add("DEPARTMANID", "1")
                hs.Add("ASILFIYAT", grd.Rows(i).Cells(6).Value)
                hs.Add("EKFIYATTOPLAMI", "0")
                hs.Add("PERSONELID", personel_ID)
                hs.Add("ISLEMTURU", 0)
                hs.Add("IS", "KAYIT")
                list_deger.Add(hs)
                ' ALISFIYATI becomes the column 6 price less the discount, so price 50 with
                ' indirim_yuzdesi returning 10 gives 45. The statements are only collected here.
                Dim sql_b As String = "Update STOKBARKOD SET ALISFIYATI = " & _yuvarla(grd.Rows(i).Cells(6).Value / 100 * (100 - indirim_yuzdesi(grd.Rows(i).Cells(8).Value))) & " WHERE BARKOD='" & Replace(CStr(grd.Rows(i).Cells(1).Value), "'", "''") & "'"
                st.Add(sql_b)
            Next

            ' One CARIHESAP row records TOPLAM as ALACAK, with BORC 0, for the selected account.
            Dim hesap As New Collections.Hashtable
            hesap.Add("ID", 0)
            hesap.Add("TABLO", "CARIHESAP")
            hesap.Add("FISID", "FOREGEN_KEY")
            hesap.Add("CARIID", cariAdiT.Tag)
            hesap.Add("ODEMETIPI", "10")
            hesap.Add("PARABIRIMI", _ANAPARABIRIMI)
            hesap.Add("KUR", "1")
            hesap.Add("ALACAK", TOPLAM.Text.Trim)
            hesap.Add("BORC", "0")
            hesap.Add("TARIH", tarihi.Value)
            hesap.Add("KASANO", KASANO)
            hesap.Add("NOTU", "")
            hesap.Add("IS", "KAYIT")
            list_deger.Add(hesap)


            dal.row_Save_TRANS(list_deger)

            ' dal.E equal to "E" marks failure. Any other value is taken as the saved header ID,
            ' so a later save from this form deletes and rewrites that document.
            If dal.E <> "E" Then
                Me._ID = dal.E
                Dim a As Integer
                ' The price updates run one by one, outside the transaction, after the document is
                ' stored.
                For a = 0 To st.Count - 1
                    dal.kaydet_Satir(st.Item(a).ToString)
                Next

                Using OtomatikMesaj
                    OtomatikMesaj.ekran_mesaji = "kayityapildi"
                    OtomatikMesaj.SES = False
                    OtomatikMesaj.ShowDialog()
                End Using
            Else
                Using OtomatikMesaj
                    OtomatikMesaj.ekran_mesaji = "hatakayityapilamadi"
                    OtomatikMesaj.ShowDialog()
                End Using
            End If

            If Err.Number <> 0 Then
                Dim errr As New Errorr
                errr.WriteLog(Me.Name & "_kayit" & Err.Description, "")
            End If
            Err.Clear()

        End If

    End Sub

    ''' <summary>
    ''' Acts only on a loaded or saved document. It sends the same FISID/FISDETAY/SIL request that
    ''' kayit_Click uses before re-saving, and on success clears the form as yeni_Click does and
    ''' resets _ID.
    ''' </summary>
    Private Sub sil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sil.Click

        On Error Resume Next

        Dim dal As New DAL
        Dim list_deger As New ArrayList
        Dim hs_m_sil As New Collections.Hashtable

        If _ID <> 0 Then

            mesajBoxfrm.Mesaj_text = "silmekistediginizdeneminmisiniz"
            mesajBoxfrm.ShowDialog()

            ' DialogResult is read after ShowDialog returns, and any result but OK cancels the
            ' delete.
            If mesajBoxfrm.DialogResult = Windows.Forms.DialogResult.OK Then

                hs_m_sil.Add("FISID", _ID)
                hs_m_sil.Add("TABLO", "FISDETAY")
                hs_m_sil.Add("IS", "SIL")
                list_deger.Add(hs_m_sil)
                dal.row_Save_TRANS(list_deger)

                list_deger.Clear()

                If dal.E <> "E" Then

                    Using OtomatikMesaj
                        OtomatikMesaj.ekran_mesaji = "silindi"
                        OtomatikMesaj.SES = False
                        OtomatikMesaj.ShowDialog()
                    End Using
                    _ID = 0
                    cariAdiT.Text = ""
                    cariAdiT.Tag = ""
                    TOPLAM.Text = "0.00"
                    grd.Rows.Clear()
                Else
                    Using OtomatikMesaj
                        OtomatikMesaj.ekran_mesaji = "silinemedi"
                        OtomatikMesaj.ShowDialog()
                    End Using
                End If


            End If
        End If

        If Err.Number <> 0 Then
            Dim errr As New Errorr
            errr.WriteLog(Me.Name & "_sil" & Err.Description, "")
        End If
        Err.Clear()

    End Sub

    ''' <summary>
    ''' Clears the account, total and grid but keeps _ID, date, location and belgeno. A following
    ''' save of a loaded document therefore still replaces it.
    ''' </summary>
    Private Sub yeni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles yeni.Click

        On Error Resume Next

        cariAdiT.Text = ""
        cariAdiT.Tag = ""
        TOPLAM.Text = "0.00"
        grd.Rows.Clear()
        cariAdiT.Focus()

        Err.Clear()

    End Sub

    ''' <summary>
    ''' Loads the header with ID _ID into the account, date, total and note fields, then adds one
    ''' grid row for each FISDETAY line.
    ''' </summary>
    Sub bul()

        On Error Resume Next

        Dim dal As New DAL
        Dim toplamTutar As Double
        Dim satirS As Integer = 0

        Dim sql As String = "SELECT BASLIK.CARIID,BASLIK.TUTAR,CARI.ADI,BASLIK.ID,BASLIK.TARIH,BASLIK.NOTU FROM BASLIK LEFT OUTER JOIN CARI ON " & _
                        "BASLIK.CARIID = CARI.ID WHERE BASLIK.ID =" & _ID

        Dim Dr As SqlClient.SqlDataReader
        Dr = dal.data_redaer(sql)

        If Dr.HasRows() Then
            Do While Dr.Read = True
                cariAdiT.Text = Dr.Item("ADI").ToString
                cariAdiT.Tag = Dr.Item("CARIID").ToString
                ' TUTAR passes through its string form into a Double, then is rounded for display.
                toplamTutar = Dr.Item("TUTAR").ToString
                tarihi.Value = Dr.Item("TARIH").ToString
                TOPLAM.Text = _yuvarla(toplamTutar.ToString)
                belgeno.Text = Dr.Item("NOTU").ToString
            Loop
        End If
        Dr.Close()

        sql = "SELECT FISDETAY.STOKID,FISDETAY.BARKOD,STOK.ADI,FISDETAY.MIKTAR,FISDETAY.FIYAT,FISDETAY.TUTAR,FISDETAY.INDIRIM,FISDETAY.KDV,FISDETAY.CARPAN FROM FISDETAY INNER JOIN " & _
                    "STOK ON FISDETAY.STOKID = dbo.STOK.ID WHERE FISDETAY.FISID =" & _ID

        Dr = dal.data_redaer(sql)

        If Dr.HasRows() Then
            Do While Dr.Read = True

                ' satirS indexes the row just added, which holds while the grid has no data rows
                ' before bul runs, as on load.
                grd.Rows.Add(1)
                grd.Rows(satirS).Cells(0).Value = Dr.Item("STOKID").ToString
                grd.Rows(satirS).Cells(1).Value = Dr.Item("BARKOD").ToString
                grd.Rows(satirS).Cells(2).Value = Dr.Item("ADI").ToString
                grd.Rows(satirS).Cells(3).Value = Dr.Item("CARPAN").ToString
                grd.Rows(satirS).Cells(4).Value = Dr.Item("MIKTAR").ToString
                ' The stored FIYAT fills both price columns, and column 5 is not derived from the
                ' rate here.
                grd.Rows(satirS).Cells(5).Value = Dr.Item("FIYAT").ToString
                grd.Rows(satirS).Cells(6).Value = Dr.Item("FIYAT").ToString
                grd.Rows(satirS).Cells(7).Value = Dr.Item("TUTAR").ToString
                grd.Rows(satirS).Cells(8).Value = Dr.Item("INDIRIM").ToString
                grd.Rows(satirS).Cells(9).Value = Dr.Item("KDV").ToString

                satirS += 1
            Loop
        End If

        If Dr IsNot Nothing Then Dr.Close()
        If Err.Number <> 0 Then
            Dim errr As New Errorr
            errr.WriteLog(Me.Name & "_bul" & Err.Description, "")
        End If
        Err.Clear()
    End Sub

    ''' <summary>
    ''' The column 2 editor gets the stock-name autocomplete list, and every editor, whatever its
    ''' column, also gets numeric_tus on KeyPress.
    ''' </summary>
    Private Sub grd_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles grd.EditingControlShowing

        On Error Resume Next

        If grd.CurrentCell.ColumnIndex = 2 Then

            If TypeOf e.Control Is TextBox Then
                Dim tb As TextBox = e.Control
                tb.AutoCompleteMode = AutoCompleteMode.SuggestAppend
                tb.AutoCompleteSource = AutoCompleteSource.CustomSource
                tb.AutoCompleteCustomSource = stok.AutoCompleteCustomSource
            End If

        End If

        AddHandler e.Control.KeyPress, AddressOf numeric_tus

        Err.Clear()
    End Sub

    ''' <summary>
    ''' For columns after the name (index above 2), it turns a comma (44) into a period (46). It
    ''' then lets through only digits (48–57), backspace (8), period and plus (43). Columns 0–2
    ''' accept any key.
    ''' </summary>
    Public Sub numeric_tus(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        On Error Resume Next
        If grd.CurrentCell.ColumnIndex > 2 Then
            If Convert.ToInt16(e.KeyChar) = 44 Then
                e.KeyChar = ChrW(46)
            End If

            Dim iKarakterKodu As Integer = Convert.ToInt16(e.KeyChar)
            If (iKarakterKodu >= 48 AndAlso iKarakterKodu <= 57) OrElse iKarakterKodu = 8 OrElse iKarakterKodu = 46 Or iKarakterKodu = 43 Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        End If
        Err.Clear()
    End Sub

    ''' <summary>
    ''' Asks for confirmation only when the grid holds more than its final row; otherwise it closes
    ''' at once.
    ''' </summary>
    Private Sub kapat_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles kapat.Click

        On Error Resume Next

        If grd.Rows.Count > 1 Then

            mesajBoxfrm.Mesaj_text = "kapatmakistediginizdeneminmisiniz"
            mesajBoxfrm.ShowDialog()

            If mesajBoxfrm.DialogResult = Windows.Forms.DialogResult.OK Then
                Me.Close()
            End If

        Else
            Me.Close()
        End If
        Err.Clear()

    End Sub
End Class
