''' <summary>
''' Transfers stock from one top-level location to another: lines go into grd by stock ID, barcode
''' or name, and on save birlestir merges them by barcode and rebuilds grd and the priced lines in
''' bgrd. cikis_Kaydet writes the outgoing receipt (YON -1, a debit of the total) together with the
''' STOKSAYIM lines. Only if that returns an ID does giris_Kaydet write the incoming receipt (YON 1,
''' a credit) and link the STOKSAYIM lines to it. _ID and _ID2 hold the two receipt IDs across
''' saving, deleting, reloading and starting anew. A background worker loads stock names for the
''' name column's lookup and autocomplete, and most methods run under On Error Resume Next and log
''' any error at their end.
''' </summary>
Public Class stokdeposefk
    Dim hstbl As New Collections.Hashtable
    ''' <summary>
    ''' Filled by the background worker with stock IDs as keys and names as values. The name column
    ''' of grd searches it by value and writes the matching key into column 0 as the stock ID.
    ''' </summary>
    Dim hstbls As New Collections.Hashtable
    ''' <summary>
    ''' Never shown; after the background load its AutoCompleteCustomSource is the list handed to
    ''' every name-column editor. Until the worker completes, that list is whatever the new TextBox
    ''' starts with.
    ''' </summary>
    Dim stok As New TextBox
    ''' <summary>
    ''' ID of the outgoing receipt header, set from the save result, from bul, or reset to 0. A
    ''' nonzero value makes the next save delete that receipt's detail lines first, and it is the
    ''' FISID used when linking STOKSAYIM lines.
    ''' </summary>
    Public _ID As Integer = 0
    ''' <summary>
    ''' ID of the incoming receipt header. It must be set before bul runs, because bul reads the
    ''' incoming location through it.
    ''' </summary>
    Public _ID2 As Integer = 0
    ''' <summary>
    ''' Runs on the worker thread and only fills hstbls, so the UI thread does not wait on the
    ''' stock-name query.
    ''' </summary>
    Private Sub WF_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles WF.DoWork
        Dim _dal As New DAL
        _dal.STOK_ADALARI(hstbls)
    End Sub

    ''' <summary>
    ''' Runs after DoWork has finished, so the autocomplete list is built only once hstbls is
    ''' complete.
    ''' </summary>
    Private Sub WF_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles WF.RunWorkerCompleted
        Dim _dal As New DAL
        _dal.auto_Complate_text_hazirHastable_stok(stok)
    End Sub

    ''' <summary>
    ''' Places the form 40 pixels from the top with a height of the stored screen height minus 60,
    ''' then fills both location lists with the same top-level locations (USTID=0).
    ''' </summary>
    Private Sub stokdeposefk_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        Dim _dal As New DAL, _dil As New Language, _errorr As Errorr
        _dil.dilSecimi(Me)
        Me.Top = 40
        Me.Height = genleDegiskenler.secren_h - 60
        _dal.combo_Doldur("SELECT ID, ADI FROM LOKASYON WHERE USTID=0", cikis)
        _dal.combo_Doldur("SELECT ID, ADI FROM LOKASYON WHERE USTID=0", giris)
        ' The list fill above is synchronous, so the item count checked next is already final even
        ' though the stock load is still running.
        WF.RunWorkerAsync()
        ' With a single location, the same place would be both source and target, so saving,
        ' deleting and editing lines are turned off.
        If giris.Items.Count = 1 Then
            kayit.Enabled = False
            sil.Enabled = False
            grd.Enabled = False
        End If
        genleDegiskenler.grd_duzenle(grd)
        genleDegiskenler.grd_boy_ayarla(grd)
        If Err.Number <> 0 Then
            _errorr = New Errorr
            _errorr.WriteLog(Me.Name & "_load" & Err.Description, "")
        End If
        Err.Clear()
    End Sub


    ''' <summary>
    ''' Completes a grd row from whichever identifying column was just edited. Column 0 looks up by
    ''' stock ID, column 1 by barcode with quantity 1, and column 2 by name through hstbls.
    ''' </summary>
    Private Sub grd_CellEndEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grd.CellEndEdit
        On Error Resume Next
        ' When the helper returns True, the handler stops here and does none of the lookups below.
        If yeni_satirda_sonra_calistir(grd, sender, e, AddressOf grd_CellEndEdit) Then Exit Sub
        Dim currentCellColumn As Integer = e.ColumnIndex
        Dim i As Integer = e.RowIndex
        If i >= 0 Then
            If currentCellColumn = 0 Then
                stok_getir_stk_kodu(CInt(grd.Rows(i).Cells(0).Value), i)
            ElseIf currentCellColumn = 1 Then
                stok_getir_barkod(CStr(grd.Rows(i).Cells(1).Value), i, 1)
            ElseIf currentCellColumn = 2 Then
                If i < 0 Then Exit Sub
                Dim deger As String = grd.Rows(i).Cells(2).Value
                ' An empty name only repaints the grid and leaves the row as it is.
                If deger.ToString <> "" Then
                    ' ContainsValue is a linear scan, and the enumeration below scans again to
                    ' find the key. If two stocks share a name, the first one met in Hashtable
                    ' order wins, and that order is not insertion order.
                    If hstbls.ContainsValue(deger) = True Then
                        Dim it As IDictionaryEnumerator = hstbls.GetEnumerator()
                        While it.MoveNext()
                            Dim itodo As Object = it.Current
                            If itodo.Value = deger.ToString Then
                                grd.Rows(i).Cells(0).Value = itodo.key
                                stok_getir_stk_kodu(CInt(grd.Rows(i).Cells(0).Value), i)
                                Exit Sub
                            End If
                        End While
                        Exit Sub
                    Else
                        ' An unknown name clears the stock ID, and the rest of the row stays as
                        ' typed.
                        grd.Rows(i).Cells(0).Value = ""
                        Exit Sub
                    End If
                Else
                    grd.Refresh()
                End If
            End If
        End If
        If Err.Number <> 0 Then
            Dim _errorr As New Errorr
            _errorr.WriteLog(Me.Name & "_grd_cellEndEdit" & Err.Description, "")
        End If
        Err.Clear()
    End Sub

    ''' <summary>
    ''' Adds up the TUTAR cells of every bgrd row and writes the rounded sum to TOPLAM. Empty cells
    ''' add nothing, so the blank last row does not change the sum.
    ''' </summary>
    Public Sub TOPLAMAL()
        On Error Resume Next
        Dim tut As Double
        Dim gg As DataGridViewRow
        For Each gg In bgrd.Rows
            tut += gg.Cells("TUTAR").Value
        Next
        TOPLAM.Text = CStr(_yuvarla(tut.ToString))
        If Err.Number <> 0 Then
            Dim _errorr As New Errorr
            _errorr.WriteLog(Me.Name & "_TOPLAM" & Err.Description, "")
        End If
        Err.Clear()
    End Sub


    ''' <summary>
    ''' Fills grd row satir from a barcode lookup, with adet as the quantity. No match leaves the
    ''' row untouched. If several rows match, each overwrites the last, so the last one read stays.
    ''' </summary>
    Public Sub stok_getir_barkod(ByVal barkod As String, ByVal satir As Integer, Optional ByVal adet As Double = 1)
        On Error Resume Next
        Dim _dal As New DAL
        Dim dr As SqlClient.SqlDataReader
        ' Single quotes are doubled so a barcode containing ' stays inside the SQL literal. For
        ' example, AB'1 becomes 'AB''1'.
        Dim SORGU As String = "SELECT STOK.ID,STOK.ADI,STOKBARKOD.BARKOD FROM STOK INNER JOIN STOKBARKOD ON STOK.ID = STOKBARKOD.STOKID WHERE STOKBARKOD.BARKOD  ='" & Replace(barkod, "'", "''") & "'"
        dr = _dal.data_redaer(SORGU)
        If dr.HasRows = True Then
            While dr.Read
                grd.Rows(satir).Cells(0).Value = dr.Item("ID").ToString
                grd.Rows(satir).Cells(1).Value = dr.Item("BARKOD").ToString
                grd.Rows(satir).Cells(2).Value = dr.Item("ADI").ToString
                grd.Rows(satir).Cells(3).Value = adet
            End While
        End If
        If dr IsNot Nothing Then dr.Close()
        If Err.Number <> 0 Then
            Dim _errorr As New Errorr

            _errorr.WriteLog(Me.Name & "stok_getir_barkod" & Err.Description, "")
        End If
        Err.Clear()
    End Sub

    ''' <summary>
    ''' Like stok_getir_barkod, but keyed by stock ID and always setting quantity 1. A stock with
    ''' several barcodes is joined once per barcode, so the barcode read last is the one shown.
    ''' </summary>
    Public Sub stok_getir_stk_kodu(ByVal stok_Id As Integer, ByVal satir As Integer)
        On Error Resume Next
        Dim _dal As New DAL
        Dim dr As SqlClient.SqlDataReader
        Dim SORGU As String = "SELECT STOK.ID,STOK.ADI,STOKBARKOD.BARKOD FROM STOK INNER JOIN STOKBARKOD ON STOK.ID = STOKBARKOD.STOKID WHERE STOK.ID =" & stok_Id
        dr = _dal.data_redaer(SORGU)
        If dr.HasRows = True Then
            While dr.Read
                grd.Rows(satir).Cells(0).Value = dr.Item("ID").ToString
                grd.Rows(satir).Cells(1).Value = dr.Item("BARKOD").ToString
                grd.Rows(satir).Cells(2).Value = dr.Item("ADI").ToString
                grd.Rows(satir).Cells(3).Value = 1
            End While
        End If
        If dr IsNot Nothing Then dr.Close()
        If Err.Number <> 0 Then
            Dim _errorr As New Errorr
            _errorr.WriteLog(Me.Name & "stok_getir_stk_kod" & Err.Description, "")
        End If
        Err.Clear()
    End Sub

    ''' <summary>
    ''' Checks that both locations are chosen and that grd holds more than its last row, then merges
    ''' lines and saves outgoing, then incoming.
    ''' </summary>
    Private Sub kayit_Click(sender As System.Object, e As System.EventArgs) Handles kayit.Click
        On Error Resume Next
        If cikis.SelectedIndex < 0 Then
            EP.SetError(cikis, dil_Sec.MsgBox_Mesaj(Me, "bosgecilemez"))
            Exit Sub
        Else
            EP.SetError(cikis, "")
        End If
        If giris.SelectedIndex < 0 Then
            EP.SetError(giris, dil_Sec.MsgBox_Mesaj(Me, "bosgecilemez"))
            Exit Sub
        Else
            EP.SetError(giris, "")
        End If
        ' A count of 1 means only the trailing blank row is present, so there is nothing to
        ' transfer.
        If grd.Rows.Count = 1 Then Exit Sub


        birlestir()
        cikis_Kaydet()
        ' cikis_Kaydet sets _ID to 0 when its save fails, so the incoming receipt is written only
        ' after a successful outgoing one.
        If _ID <> 0 Then
            giris_Kaydet()
        End If
        If Err.Number <> 0 Then
            Dim _errorr As New Errorr
            _errorr.WriteLog(Me.Name & "kayit.click" & Err.Description, "")
        End If

        Err.Clear()
    End Sub

    ''' <summary>
    ''' Builds one transactional list of a BASLIK header for the source location, one FISDETAY line
    ''' per bgrd row, one STOKSAYIM line per grd row and one CARIHESAP entry. It passes the list to
    ''' row_Save_TRANS and keeps the returned header ID in _ID.
    ''' </summary>
    Private Sub cikis_Kaydet()
        On Error Resume Next
        Dim _dal As New DAL
        Dim satir, sat As Hashtable, liste As New ArrayList, FISDETAY_, CARIHESAP_ As Hashtable
        satir = New Hashtable
        sat = New Hashtable
        FISDETAY_ = New Hashtable
        ' On a re-save, the old receipts' detail lines are deleted and both IDs are zeroed. The
        ' header below is therefore sent with ID 0, and giris_Kaydet later sends its header with
        ' ID 0 as well.
        If _ID <> 0 Then
            sat.Add("FISID", _ID)
            _dal.row_Save("FISDETAY", sat, DAL.Tur.Sil)
            _ID = 0
        End If
        If _ID2 <> 0 Then
            FISDETAY_.Add("FISID", _ID2)
            _dal.row_Save("FISDETAY", FISDETAY_, DAL.Tur.Sil)
            _ID2 = 0
        End If

        liste.Clear()
        satir.Add("ID", _ID)
        satir.Add("TABLO", "BASLIK")
        satir.Add("LOKASYONID", cikis.SelectedValue)
        satir.Add("MASAID", "0")
        satir.Add("MASALOKASYONID", "0")
        satir.Add("CARIID", _PESINSATISCARIKODU_)
        satir.Add("TARIH", tarihi.Value)
        satir.Add("INDIRIMTUTAR", "0")
        satir.Add("PERSONELID", personel_ID)
        satir.Add("TUTAR", TOPLAM.Text)
        satir.Add("NOTU", dil_Sec.MsgBox_Mesaj(Me, "deposefkfisi"))
        satir.Add("IS", "KAYIT")
        liste.Add(satir)
        ' The loop stops at Count - 2, which leaves out the last row, as every grid loop on this
        ' form does.
        For i As Integer = 0 To bgrd.Rows.Count - 2
            FISDETAY_ = New Hashtable
            FISDETAY_.Add("ID", "")
            FISDETAY_.Add("TABLO", "FISDETAY")
            FISDETAY_.Add("FISID", "FOREGEN_KEY")
            FISDETAY_.Add("STOKID", bgrd.Rows(i).Cells(0).Value)
            FISDETAY_.Add("BARKOD", bgrd.Rows(i).Cells(1).Value)
            FISDETAY_.Add("CARPAN", bgrd.Rows(i).Cells(3).Value)
            ' YON -1 marks these quantities as leaving the source location; giris_Kaydet writes
            ' the same lines with YON 1.
            FISDETAY_.Add("YON", -1)
            FISDETAY_.Add("MIKTAR", bgrd.Rows(i).Cells(4).Value)
            FISDETAY_.Add("FIYAT", bgrd.Rows(i).Cells(6).Value)
            FISDETAY_.Add("TUTAR", bgrd.Rows(i).Cells(7).Value)
            FISDETAY_.Add("KDV", bgrd.Rows(i).Cells(9).Value)
            FISDETAY_.Add("INDIRIM", 0)
            FISDETAY_.Add("PUAN", "0")
            FISDETAY_.Add("DURUM", "1")
            FISDETAY_.Add("DEPARTMANID", "1")
            FISDETAY_.Add("ASILFIYAT", bgrd.Rows(i).Cells(6).Value)
            FISDETAY_.Add("EKFIYATTOPLAMI", "0")
            FISDETAY_.Add("PERSONELID", personel_ID)
            FISDETAY_.Add("ISLEMTURU", 1)
            FISDETAY_.Add("IS", "KAYIT")
            liste.Add(FISDETAY_)
        Next

        For i As Integer = 0 To grd.Rows.Count - 2
            Dim satir_ As New Hashtable
            satir_.Add("ID", "")
            satir_.Add("TABLO", "STOKSAYIM")
            satir_.Add("FISID", "FOREGEN_KEY")
            ' FISID2 starts at 0 and is filled by giris_Kaydet once the incoming receipt has an
            ' ID.
            satir_.Add("FISID2", 0)
            satir_.Add("STOKID", grd.Rows(i).Cells(0).Value)
            satir_.Add("BARKOD", grd.Rows(i).Cells(1).Value)
            satir_.Add("MIKTAR", grd.Rows(i).Cells(3).Value)
            satir_.Add("TIP", 2)
            satir_.Add("IS", "KAYIT")
            liste.Add(satir_)
        Next
        CARIHESAP_ = New Hashtable
        CARIHESAP_.Add("ID", 0)
        CARIHESAP_.Add("TABLO", "CARIHESAP")
        CARIHESAP_.Add("FISID", "FOREGEN_KEY")
        CARIHESAP_.Add("CARIID", _PESINSATISCARIKODU_)
        CARIHESAP_.Add("ODEMETIPI", "10")
        CARIHESAP_.Add("PARABIRIMI", _ANAPARABIRIMI)
        CARIHESAP_.Add("KUR", "1")
        CARIHESAP_.Add("ALACAK", 0)
        ' The outgoing side records the total as BORC, and giris_Kaydet records the same total as
        ' ALACAK.
        CARIHESAP_.Add("BORC", TOPLAM.Text.Trim)
        CARIHESAP_.Add("TARIH", tarihi.Value)
        CARIHESAP_.Add("KASANO", KASANO)
        CARIHESAP_.Add("NOTU", "")
        CARIHESAP_.Add("IS", "KAYIT")
        liste.Add(CARIHESAP_)
        _dal.row_Save_TRANS(liste)
        ' _dal.E holds "E" on failure and otherwise the new header ID as text, which is parsed
        ' into _ID.
        If _dal.E <> "E" Then
            _ID = CInt(_dal.E)
        Else
            _ID = 0
        End If
        If Err.Number <> 0 Then
            Dim _errorr As New Errorr
            _errorr.WriteLog(Me.Name & "cikis_kaydet" & Err.Description, "")
        End If
        Err.Clear()
    End Sub

    ''' <summary>
    ''' Writes the incoming receipt for the target location from the same bgrd lines and total that
    ''' cikis_Kaydet used. No STOKSAYIM lines are written here; the existing ones are linked to this
    ''' receipt instead.
    ''' </summary>
    Private Sub giris_Kaydet()
        On Error Resume Next
        Dim _dal As New DAL
        Dim satir As Hashtable, liste As New ArrayList, FISDETAY_ As Hashtable
        satir = New Hashtable
        liste.Clear()
        satir.Add("ID", _ID2)
        satir.Add("TABLO", "BASLIK")
        satir.Add("LOKASYONID", giris.SelectedValue)
        satir.Add("MASAID", "0")
        satir.Add("MASALOKASYONID", "0")
        satir.Add("CARIID", _PESINSATISCARIKODU_)
        satir.Add("TARIH", tarihi.Value)
        satir.Add("INDIRIMTUTAR", "0")
        satir.Add("PERSONELID", personel_ID)
        satir.Add("TUTAR", TOPLAM.Text)
        satir.Add("NOTU", dil_Sec.MsgBox_Mesaj(Me, "deposefkfisi"))
        satir.Add("IS", "KAYIT")

        liste.Add(satir)
        For i As Integer = 0 To bgrd.Rows.Count - 2
            FISDETAY_ = New Hashtable
            FISDETAY_.Add("ID", "")
            FISDETAY_.Add("TABLO", "FISDETAY")
            FISDETAY_.Add("FISID", "FOREGEN_KEY")
            FISDETAY_.Add("STOKID", bgrd.Rows(i).Cells(0).Value)
            FISDETAY_.Add("BARKOD", bgrd.Rows(i).Cells(1).Value)
            FISDETAY_.Add("CARPAN", bgrd.Rows(i).Cells(3).Value)
            FISDETAY_.Add("YON", 1)
            FISDETAY_.Add("MIKTAR", bgrd.Rows(i).Cells(4).Value)
            FISDETAY_.Add("FIYAT", bgrd.Rows(i).Cells(6).Value)
            FISDETAY_.Add("TUTAR", bgrd.Rows(i).Cells(7).Value)
            FISDETAY_.Add("KDV", bgrd.Rows(i).Cells(9).Value)
            FISDETAY_.Add("INDIRIM", 0)
            FISDETAY_.Add("PUAN", "0")
            FISDETAY_.Add("DURUM", "1")
            FISDETAY_.Add("DEPARTMANID", "1")
            FISDETAY_.Add("ASILFIYAT", bgrd.Rows(i).Cells(6).Value)
            FISDETAY_.Add("EKFIYATTOPLAMI", "0")
            FISDETAY_.Add("PERSONELID", personel_ID)
            FISDETAY_.Add("ISLEMTURU", 1)
            FISDETAY_.Add("IS", "KAYIT")
            liste.Add(FISDETAY_)
        Next

        Dim CARIHESAP_ As New Hashtable
        CARIHESAP_.Add("ID", 0)
        CARIHESAP_.Add("TABLO", "CARIHESAP")
        CARIHESAP_.Add("FISID", "FOREGEN_KEY")

        CARIHESAP_.Add("CARIID", _PESINSATISCARIKODU_)
        CARIHESAP_.Add("ODEMETIPI", "10")
        CARIHESAP_.Add("PARABIRIMI", _ANAPARABIRIMI)
        CARIHESAP_.Add("KUR", "1")
        CARIHESAP_.Add("ALACAK", TOPLAM.Text.Trim)
        CARIHESAP_.Add("BORC", 0)
        CARIHESAP_.Add("TARIH", tarihi.Value)
        CARIHESAP_.Add("KASANO", KASANO)
        CARIHESAP_.Add("NOTU", "")
        CARIHESAP_.Add("IS", "KAYIT")
        liste.Add(CARIHESAP_)
        _dal.row_Save_TRANS(liste)
        If _dal.E <> "E" Then
            _ID2 = CInt(_dal.E)
            ' Links the STOKSAYIM lines of the outgoing receipt to the incoming one. For example,
            ' with _ID 120 and a new _ID2 of 121, the statement is UPDATE STOKSAYIM SET FISID2 =
            ' 121 WHERE FISID=120.
            Dim _sql As String = "UPDATE STOKSAYIM SET FISID2 = " & _ID2 & " WHERE FISID=" & _ID
            _dal.kaydet_Satir(_sql)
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
            ' On failure _ID keeps the outgoing receipt's ID, so a repeated save deletes that
            ' receipt's detail lines before writing again.
            _ID2 = 0
        End If
        If Err.Number <> 0 Then
            Dim _errorr As New Errorr
            _errorr.WriteLog(Me.Name & "giris_kaydet" & Err.Description, "")
        End If
        Err.Clear()
    End Sub

    ''' <summary>
    ''' Acts only when a saved transfer is loaded. After confirmation it deletes the FISDETAY lines
    ''' of both receipts in two separate transactions, then clears the IDs, total and both grids.
    ''' </summary>
    Private Sub sil_Click(sender As System.Object, e As System.EventArgs) Handles sil.Click
        On Error Resume Next
        Dim _dal As New DAL, liste As New ArrayList, _HT, _HT_ As Hashtable
        _HT_ = New Hashtable
        _HT = New Hashtable
        If _ID <> 0 Then
            mesajBoxfrm.Mesaj_text = "silmekistediginizdeneminmisiniz"
            mesajBoxfrm.ShowDialog()
            If mesajBoxfrm.DialogResult = Windows.Forms.DialogResult.OK Then
                _HT_.Add("FISID", _ID)
                _HT_.Add("TABLO", "FISDETAY")
                _HT_.Add("IS", "SIL")
                liste.Add(_HT_)
                _dal.row_Save_TRANS(liste)
                liste.Clear()
                _HT.Add("FISID", _ID2)
                _HT.Add("TABLO", "FISDETAY")
                _HT.Add("IS", "SIL")
                liste.Add(_HT)
                _dal.row_Save_TRANS(liste)
                liste.Clear()
                _ID = 0
                _ID2 = 0
                TOPLAM.Text = "0.00"
                grd.Rows.Clear()
                bgrd.Rows.Clear()
                ' Only the second delete's result is still in _dal.E, so the message reflects the
                ' incoming receipt alone.
                If _dal.E <> "E" Then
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
            End If
        End If
        If Err.Number <> 0 Then
            Dim _errorr As New Errorr
            _errorr.WriteLog(Me.Name & "sil.click" & Err.Description, "")
        End If
        Err.Clear()
    End Sub

    ''' <summary>
    ''' Clears grd and the total and resets _ID and _ID2, so a later save creates a new transfer.
    ''' bgrd and both locations remain.
    ''' </summary>
    Private Sub yeni_Click(sender As System.Object, e As System.EventArgs) Handles yeni.Click
        TOPLAM.Text = "0.00"
        grd.Rows.Clear()
        _ID = 0
        _ID2 = 0
    End Sub

    ''' <summary>
    ''' Only the name column gets autocomplete, from the stock list. Every editing control gets the
    ''' key filter, and numeric_tus itself applies the filter only beyond column 2.
    ''' </summary>
    Private Sub grd_EditingControlShowing(sender As Object, e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles grd.EditingControlShowing
        On Error Resume Next

        If grd.CurrentCell.ColumnIndex = 2 AndAlso TypeOf e.Control Is TextBox Then
            Dim txtBox As TextBox = DirectCast(e.Control, TextBox)
            txtBox.AutoCompleteMode = AutoCompleteMode.SuggestAppend
            txtBox.AutoCompleteSource = AutoCompleteSource.CustomSource
            txtBox.AutoCompleteCustomSource = stok.AutoCompleteCustomSource

            txtBox = Nothing

        End If
        AddHandler e.Control.KeyPress, New KeyPressEventHandler(AddressOf numeric_tus)
        If Err.Number <> 0 Then
            Dim _errorr As New Errorr
            _errorr.WriteLog(Me.Name & "grd.EditingControlShowing" & Err.Description, "")
        End If
        Err.Clear()
    End Sub

    ''' <summary>
    ''' In columns after the name, a comma is turned into a period. The keys allowed are the digits,
    ''' backspace, period and plus; any other key is dropped.
    ''' </summary>
    Sub numeric_tus(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        On Error Resume Next
        If grd.CurrentCell.ColumnIndex > 2 Then
            If Convert.ToInt16(e.KeyChar) = 44 Then e.KeyChar = "."
            Dim GelenDeger As Integer = Convert.ToInt16(e.KeyChar)
            If (GelenDeger < 48 OrElse GelenDeger > 57) AndAlso GelenDeger <> 8 AndAlso GelenDeger <> 46 AndAlso GelenDeger <> 43 Then
                e.Handled = True
            Else : e.Handled = False
            End If
        End If

        If Err.Number <> 0 Then
            Dim _errorr As New Errorr
            _errorr.WriteLog(Me.Name & "numeric_tus" & Err.Description, "")
        End If
        Err.Clear()
    End Sub


    ''' <summary>
    ''' Fills bgrd row satir with the priced line for a barcode. ALISFIYATI is used for both price
    ''' columns, and TUTAR is that price times b_miktar, so 12.5 × 4 gives 50. The discount column
    ''' is set to 0.
    ''' </summary>
    Sub b_stok_getir_barkod(ByVal barkod As String, ByVal satir As Integer, ByVal b_miktar As Double, ByVal carpan As Double)
        On Error Resume Next
        Dim _dal As New DAL
        Dim dr As SqlClient.SqlDataReader
        ' The WHERE clause on STOKBARKOD.BARKOD keeps only matched barcodes, so a stock without
        ' one yields no row here. DEPARTMAN is left-joined, so a missing department leaves KDV
        ' empty.
        Dim SORGU As String = "SELECT STOK.ID,STOK.ADI,STOK.INDIRIM,DEPARTMAN.KDV,STOKBARKOD.BARKOD,STOKBARKOD.ALISFIYATI,BIRIM.ID AS BIRIM " & _
        "FROM BIRIM INNER JOIN STOKBARKOD ON BIRIM.ID = STOKBARKOD.BIRIMID RIGHT OUTER JOIN STOK ON STOKBARKOD.STOKID = STOK.ID LEFT OUTER JOIN DEPARTMAN ON dbo.STOK.DEPARTMANID = dbo.DEPARTMAN.ID " & _
        "WHERE STOKBARKOD.BARKOD ='" & Replace(barkod, "'", "''") & "'"
        dr = _dal.data_redaer(SORGU)
        If dr.HasRows = True Then
            While dr.Read
                bgrd.Rows(satir).Cells(0).Value = dr.Item("ID").ToString
                bgrd.Rows(satir).Cells(1).Value = dr.Item("BARKOD").ToString
                bgrd.Rows(satir).Cells(2).Value = dr.Item("ADI").ToString
                bgrd.Rows(satir).Cells(3).Value = carpan
                bgrd.Rows(satir).Cells(4).Value = b_miktar
                bgrd.Rows(satir).Cells(5).Value = dr.Item("ALISFIYATI").ToString
                bgrd.Rows(satir).Cells(6).Value = dr.Item("ALISFIYATI").ToString
                bgrd.Rows(satir).Cells(7).Value = CDbl(dr.Item("ALISFIYATI").ToString) * b_miktar

                bgrd.Rows(satir).Cells(8).Value = 0
                bgrd.Rows(satir).Cells(9).Value = dr.Item("KDV").ToString
            End While
        End If
        If Err.Number <> 0 Then
            Dim _errorr As New Errorr
            _errorr.WriteLog(Me.Name & "b_stok_getir_barkod" & Err.Description, "")
        End If
        Err.Clear()
    End Sub

    ''' <summary>
    ''' Reloads only grd. bgrd and the total are rebuilt on the next save. _ID is set even when no
    ''' lines were found.
    ''' </summary>
    Public Sub bul(ByVal gelen_ID As Integer)
        On Error Resume Next
        Dim _dal As New DAL
        Dim query_ As String = "", dr As SqlClient.SqlDataReader, row_sayisi As Integer
        grd.Rows.Clear()
        ' The LEFT JOIN keeps lines whose stock no longer exists, so they show with an empty name.
        query_ = "SELECT STOKSAYIM.STOKID,STOKSAYIM.BARKOD,STOKSAYIM.MIKTAR,STOK.ADI FROM STOKSAYIM LEFT OUTER JOIN STOK ON STOKSAYIM.STOKID = STOK.ID WHERE STOKSAYIM.FISID =" & gelen_ID
        dr = _dal.data_redaer(query_)
        row_sayisi = 0
        If dr.HasRows = True Then
            While dr.Read
                grd.Rows.Add(1)
                grd.Rows(row_sayisi).Cells(0).Value = dr.Item("STOKID").ToString
                grd.Rows(row_sayisi).Cells(1).Value = dr.Item("BARKOD").ToString
                grd.Rows(row_sayisi).Cells(2).Value = dr.Item("ADI").ToString
                grd.Rows(row_sayisi).Cells(3).Value = _yuvarla(dr.Item("MIKTAR").ToString)
                row_sayisi += 1
            End While
        End If
        _ID = gelen_ID
        ' Reads the incoming location through _ID2, so _ID2 must already be set before this runs.
        ' The ID is made a number, as the list's values are: a text ID selects nothing under Mono.
        giris.SelectedValue = CInt(Val(_dal.Degerver("SELECT LOKASYONID FROM BASLIK WHERE ID=" & _ID2 & " GROUP BY LOKASYONID")))
        If dr IsNot Nothing Then dr.Close()
        If Err.Number <> 0 Then
            Dim _errorr As New Errorr
            _errorr.WriteLog(Me.Name & "bul" & Err.Description, "")
        End If
        Err.Clear()
    End Sub
    ''' <summary>
    ''' Loads a saved transfer chosen in the list dialog. An ID of 0 means nothing was chosen, and
    ''' the form is left as it was.
    ''' </summary>
    Private Sub deposefklistesi_Click(sender As Object, e As EventArgs) Handles deposefklistesi.Click
        On Error Resume Next

        Using _deposefk As New stokdeposefkListesiFRM
            _deposefk.ShowDialog()
            If _deposefk.ID = 0 Then Exit Sub
            ' _ID2 is assigned before bul is called, because bul selects the incoming location
            ' through it.
            _ID2 = _deposefk.ID2
            Call bul(_deposefk.ID)
            cikis.SelectedValue = _deposefk.sefk_lokasyonID

            ' The date is taken only when the returned value parses as a date; otherwise the
            ' current date stays.
            If IsDate(_deposefk.sefk_Tarihi) Then tarihi.Value = _deposefk.sefk_Tarihi
        End Using
        If Err.Number <> 0 Then
            Dim _errorr As New Errorr
            _errorr.WriteLog(Me.Name & "deposefklistesi_click" & Err.Description, "")
        End If
        Err.Clear()
    End Sub

    ''' <summary>
    ''' Sums grd quantities per barcode, then rebuilds grd and bgrd with one row per barcode and
    ''' refreshes the total. For example, lines A×2, B×1 and A×3 become A×5 and B×1. Rows come back
    ''' in Hashtable order, which can differ from the order they were typed in.
    ''' </summary>
    Private Sub birlestir()
        On Error Resume Next
        Dim i As Integer, stokid As String
        Dim _dal As New DAL
        Dim ht As New Hashtable, deger As Double = 0
        stokid = ""
        For i = 0 To grd.Rows.Count - 2
            deger = 0
            deger = CDbl(grd.Rows(i).Cells(3).Value)
            ' The key is the barcode from column 1, not the stock ID, so two barcodes of one stock
            ' stay as separate lines.
            stokid = CStr(grd.Rows(i).Cells(1).Value)
            If ht.ContainsKey(stokid) = False Then
                ht.Add(stokid, deger)
            Else
                ' The stored sum comes back as text, and VB's + converts it to Double. With 3
                ' typed and "2" stored, the sum becomes 5.
                deger = deger + ht(stokid).ToString
                ht.Remove(stokid)
                ht.Add(stokid, deger)
            End If
        Next
        grd.Rows.Clear()
        grd.Rows.Add(ht.Count)
        bgrd.Rows.Clear()
        bgrd.Rows.Add(ht.Count)
        i = 0
        ' carpan is set once, before the loop, so a barcode with no STOKBARKOD row keeps the
        ' multiplier of the barcode before it.
        Dim dr As SqlClient.SqlDataReader, carpan As Double = 1
        Dim Query_ As String = ""
        For Each z In ht
            deger = 0
            ' ISNULL makes a barcode without a unit count with multiplier 1.
            Query_ = "SELECT ISNULL(BIRIM.CARPAN, 1) AS CARPAN FROM STOKBARKOD LEFT OUTER JOIN BIRIM ON STOKBARKOD.BIRIMID = BIRIM.ID WHERE    STOKBARKOD.BARKOD = '" & Replace(z.key, "'", "''") & "'"
            dr = _dal.data_redaer(Query_)
            If dr.HasRows = True Then
                While dr.Read
                    carpan = dr.Item("CARPAN").ToString
                End While
            End If
            dr.Close()
            stok_getir_barkod(z.key, i, z.value)
            ' deger was just reset to 0, so bgrd gets the full merged quantity.
            deger = z.value - deger
            b_stok_getir_barkod(z.key, i, deger, carpan)
            i += 1
        Next
        TOPLAMAL()
        If Err.Number <> 0 Then
            Dim _errorr As New Errorr
            _errorr.WriteLog(Me.Name & "birlestir" & Err.Description, "")
        End If
        Err.Clear()
    End Sub


    ''' <summary>
    ''' Asks for confirmation only when grd holds lines beyond its last row.
    ''' </summary>
    Private Sub kapat_Click_1(sender As Object, e As EventArgs) Handles kapat.Click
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
        If Err.Number <> 0 Then
            Dim _errorr As New Errorr
            _errorr.WriteLog(Me.Name & "kapat.click" & Err.Description, "")
        End If
        Err.Clear()
    End Sub

    ''' <summary>
    ''' Releases the control's mouse capture, then hands a constructed message for the form's own
    ''' handle straight to DefWndProc, so the form rather than this control processes the press.
    ''' </summary>
    Private Sub deposefkfisi_MouseDown(sender As Object, e As MouseEventArgs) Handles deposefkfisi.MouseDown
        deposefkfisi.Capture = False
        Dim m As Message = Message.Create(Me.Handle, &HA1, New IntPtr(2), IntPtr.Zero)
        Me.DefWndProc(m)
    End Sub
End Class
